-- French (Canada): the system's default TTS language and voice.
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Canadian French' WHERE OP_NAME = 'TTS_LANG';
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Julie' WHERE OP_NAME = 'TTS_VOICE';

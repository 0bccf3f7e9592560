-- Dutch: the system's default TTS language and voice.
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Dutch' WHERE OP_NAME = 'TTS_LANG';
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Claire' WHERE OP_NAME = 'TTS_VOICE';

-- Spanish (Spain): the system's default TTS language and voice.
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Spanish' WHERE OP_NAME = 'TTS_LANG';
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Isabel' WHERE OP_NAME = 'TTS_VOICE';

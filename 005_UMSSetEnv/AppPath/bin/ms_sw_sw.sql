-- Swedish: the system's default TTS language and voice.
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Swedish' WHERE OP_NAME = 'TTS_LANG';
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Ingrid' WHERE OP_NAME = 'TTS_VOICE';

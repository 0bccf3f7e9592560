-- Italian: the system's default TTS language and voice.
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Italian' WHERE OP_NAME = 'TTS_LANG';
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Silvia' WHERE OP_NAME = 'TTS_VOICE';

-- Korean: the system's default TTS language and voice.
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Korean' WHERE OP_NAME = 'TTS_LANG';
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Narae' WHERE OP_NAME = 'TTS_VOICE';

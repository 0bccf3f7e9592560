-- Russian: the system's default TTS language and voice.
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Russian' WHERE OP_NAME = 'TTS_LANG';
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Katerina' WHERE OP_NAME = 'TTS_VOICE';

-- Spanish (Latin America): the system's default TTS language and voice.
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Mexican Spanish' WHERE OP_NAME = 'TTS_LANG';
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Paulina' WHERE OP_NAME = 'TTS_VOICE';

-- Portuguese: the system's default TTS language and voice.
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Portuguese' WHERE OP_NAME = 'TTS_LANG';
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Madalena' WHERE OP_NAME = 'TTS_VOICE';

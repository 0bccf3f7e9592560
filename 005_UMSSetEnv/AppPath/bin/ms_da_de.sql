-- Danish: the system's default TTS language and voice.
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Danish' WHERE OP_NAME = 'TTS_LANG';
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Nanna' WHERE OP_NAME = 'TTS_VOICE';

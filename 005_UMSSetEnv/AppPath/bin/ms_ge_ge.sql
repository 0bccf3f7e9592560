-- German: the system's default TTS language and voice.
UPDATE SYSTEM_OPTION SET OP_VALUE = 'German' WHERE OP_NAME = 'TTS_LANG';
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Steffi' WHERE OP_NAME = 'TTS_VOICE';

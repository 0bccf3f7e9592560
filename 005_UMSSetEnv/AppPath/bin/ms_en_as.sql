-- English (Australia): the system's default TTS language and voice.
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Australian English' WHERE OP_NAME = 'TTS_LANG';
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Karen' WHERE OP_NAME = 'TTS_VOICE';

-- English (United Kingdom): the system's default TTS language and voice.
UPDATE SYSTEM_OPTION SET OP_VALUE = 'British English' WHERE OP_NAME = 'TTS_LANG';
UPDATE SYSTEM_OPTION SET OP_VALUE = 'Emily' WHERE OP_NAME = 'TTS_VOICE';

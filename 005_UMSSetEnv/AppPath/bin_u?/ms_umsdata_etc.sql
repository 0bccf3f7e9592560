-- The starting rows the program reads.
DELETE FROM SYSTEM_OPTION;
INSERT INTO SYSTEM_OPTION (OP_NAME, OP_VALUE) VALUES ('LanguageCode', '1'), ('TTS_LANG', 'American English'), ('TTS_VOICE', 'Jennifer');
DELETE FROM TTS_LANG;
INSERT INTO TTS_LANG (language, voice, default_lang, old_lang, default_update) VALUES ('American English', 'Jennifer', 1, 0, 0);
DELETE FROM SME_SERVER_INFO;
INSERT INTO SME_SERVER_INFO (SERVER_NAME, NODE_ID, IP_ADDR, WEB_PORT, UDP_PORT, TCP_PORT, URL_PATH) VALUES
  ('CS', '1', 2130706433, 80, 5025, 5025, NULL),
  ('US', '', 2130706433, 8080, 5020, 5026, '1'),
  ('MS', '', 2130706433, 8080, 5023, 5023, NULL);

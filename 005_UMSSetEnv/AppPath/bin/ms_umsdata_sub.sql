-- Resets the subscribers: no user, extension or mailbox is left.
DELETE FROM EXTENSION_PAN;
DELETE FROM MAILBOX;
DELETE FROM EXTENSION;
DELETE FROM UMS_USER;

-- Resets the block data: no extension keeps a block setting.
UPDATE EXTENSION SET blocked_number = 0;

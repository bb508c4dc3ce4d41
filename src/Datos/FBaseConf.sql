CREATE TABLE ConfConex (disco TEXT, Proc TEXT);
INSERT INTO ConfConex VALUES ('D1', 'P1');

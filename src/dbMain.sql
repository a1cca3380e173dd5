-- The main database at version 6: the tables and rows that the program reads at start and login.
CREATE TABLE dbversion (
  dbid VARCHAR(10) NOT NULL DEFAULT '',
  ver INTEGER NOT NULL DEFAULT 0,
  rgster VARCHAR(50) NOT NULL DEFAULT ''
);
INSERT INTO dbversion (dbid, ver, rgster) VALUES ('main', 6, '');

CREATE TABLE codetree (
  code VARCHAR(10) PRIMARY KEY,
  cdname VARCHAR(50) NOT NULL DEFAULT ''
);
INSERT INTO codetree (code, cdname) VALUES ('D01', '관리부');

CREATE TABLE local_user (
  code VARCHAR(6) PRIMARY KEY,
  username VARCHAR(10) NOT NULL DEFAULT '',
  loginid VARCHAR(20) NOT NULL DEFAULT '',
  loginpwd VARCHAR(50) NOT NULL DEFAULT '',
  authcode VARCHAR(10) NOT NULL DEFAULT '',
  deptcode VARCHAR(10) NOT NULL DEFAULT '',
  hidden INTEGER NOT NULL DEFAULT 0
);
INSERT INTO local_user (code, username, loginid, loginpwd, authcode, deptcode, hidden)
  VALUES ('000001', '관리자', 'ADMIN', '', '', 'D01', 0);

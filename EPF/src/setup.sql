-- The fixed databases the start needs, created when missing. connect_database runs this file through
-- MySqlScript on a connection without a default database, so every table is named with its database.
-- paydyn: landing database of connection_cmp (SHOW DATABASES, CREATE SCHEMA) and the login's create_user.
-- paylog: licence records written by unlock_with_year and read at the start (MDIParent1).

CREATE DATABASE IF NOT EXISTS paydyn;

CREATE TABLE IF NOT EXISTS paydyn.create_user (
  name VARCHAR(100) DEFAULT '',
  password VARCHAR(100) DEFAULT ''
);
-- The first user, while there is none.
INSERT INTO paydyn.create_user (name, password) SELECT 'admin', 'admin' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM paydyn.create_user);

CREATE DATABASE IF NOT EXISTS paylog;

CREATE TABLE IF NOT EXISTS paylog.unlock_soft (
  drive_serial VARCHAR(50) DEFAULT '',
  license_type VARCHAR(50) DEFAULT '',
  name VARCHAR(100) DEFAULT '',
  from_date DATE,
  to_date VARCHAR(100) DEFAULT '',
  c_date DATE,
  c_no VARCHAR(50) DEFAULT '',
  amount VARCHAR(20) DEFAULT '',
  paid VARCHAR(20) DEFAULT '',
  verdet VARCHAR(100) DEFAULT ''
);

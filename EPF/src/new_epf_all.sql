-- Schema of the paydyn database, the landing database of connection_cmp. tool_strip_from imports this
-- file through create_from_scma when it creates paydyn; setup.sql creates the same table when paydyn
-- is missing at the start. The only table read there is create_user (login).

CREATE TABLE create_user (
  name VARCHAR(100) DEFAULT '',
  password VARCHAR(100) DEFAULT ''
);

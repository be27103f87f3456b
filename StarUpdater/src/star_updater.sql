-- The update server's table: one row for each software and the date of its newest build.
CREATE DATABASE IF NOT EXISTS updates;
CREATE TABLE IF NOT EXISTS updates.star_updater (software varchar(100), date1 date);

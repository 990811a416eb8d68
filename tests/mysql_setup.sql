-- The test database and user (loopback MariaDB), with two data tables and the code library.
DROP DATABASE IF EXISTS welvidor_test;
CREATE DATABASE welvidor_test CHARACTER SET utf8;
CREATE USER IF NOT EXISTS 'welvidor'@'localhost' IDENTIFIED VIA mysql_native_password USING PASSWORD('welvidor');
CREATE USER IF NOT EXISTS 'welvidor'@'127.0.0.1' IDENTIFIED VIA mysql_native_password USING PASSWORD('welvidor');
GRANT ALL ON welvidor_test.* TO 'welvidor'@'localhost';
GRANT ALL ON welvidor_test.* TO 'welvidor'@'127.0.0.1';
GRANT SELECT ON mysql.* TO 'welvidor'@'localhost';
GRANT SELECT ON mysql.* TO 'welvidor'@'127.0.0.1';
FLUSH PRIVILEGES;
USE welvidor_test;
CREATE TABLE news (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, title VARCHAR(100) COMMENT 'Title', content TEXT COMMENT 'Content', addtime DATETIME);
CREATE TABLE users (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, username VARCHAR(50) COMMENT 'User name', email VARCHAR(100));
INSERT INTO news (title, content) VALUES ('First', 'Hello');
SOURCE src/sql/code_library.sql;

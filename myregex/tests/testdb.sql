-- The test database and user that the tests expect (see the README); run as MariaDB's root.
CREATE DATABASE IF NOT EXISTS myregex_test;
CREATE USER IF NOT EXISTS 'myregex'@'localhost' IDENTIFIED BY 'myregex';
GRANT ALL ON myregex_test.* TO 'myregex'@'localhost';
-- mySqlForm's Connect opens the database mysql
GRANT SELECT ON mysql.* TO 'myregex'@'localhost';
DROP TABLE IF EXISTS myregex_test.items;
CREATE TABLE myregex_test.items (id INT AUTO_INCREMENT PRIMARY KEY, name VARCHAR(255));
INSERT INTO myregex_test.items (id, name) VALUES (1, 'a'), (2, 'b'), (3, 'c');

-- Database of the business objects (Telvanor.BusinessObjects): run as the MariaDB root user,
-- e.g. `mysql < db/schema.sql`. Recreates every table with the seed rows the program needs.
CREATE DATABASE IF NOT EXISTS telvanor CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'telvanor'@'localhost' IDENTIFIED BY 'telvanor';
CREATE USER IF NOT EXISTS 'telvanor'@'127.0.0.1' IDENTIFIED BY 'telvanor';
GRANT ALL PRIVILEGES ON telvanor.* TO 'telvanor'@'localhost';
GRANT ALL PRIVILEGES ON telvanor.* TO 'telvanor'@'127.0.0.1';
-- The setup wizards check the login against the mysql schema.
GRANT SELECT ON mysql.help_topic TO 'telvanor'@'localhost';
GRANT SELECT ON mysql.help_topic TO 'telvanor'@'127.0.0.1';
FLUSH PRIVILEGES;
USE telvanor;

-- tables (the test helper runs the script from here on as user telvanor)
DROP TABLE IF EXISTS documents, categories, statuses, rules, roles, users, tasks, logs,
  document_signatures, user_signatures;

-- Access fields hold comma-separated user ids or "Role_<id>" entries; empty means every user.
CREATE TABLE categories (
  pk_id INT AUTO_INCREMENT PRIMARY KEY,
  name VARCHAR(255) NOT NULL DEFAULT '',
  `condition` TEXT NOT NULL DEFAULT '',
  languages VARCHAR(255) NOT NULL DEFAULT ''
);

CREATE TABLE documents (
  pk_id INT AUTO_INCREMENT PRIMARY KEY,
  name VARCHAR(255) NOT NULL DEFAULT '',
  content LONGBLOB NULL,
  ocr_data LONGTEXT NOT NULL DEFAULT '',
  source VARCHAR(1024) NOT NULL DEFAULT '',
  created_date DATETIME(3) NOT NULL DEFAULT CURRENT_TIMESTAMP(3),
  edited_date DATETIME(3) NOT NULL DEFAULT CURRENT_TIMESTAMP(3),
  fk_category INT NOT NULL DEFAULT 0,
  access VARCHAR(1024) NOT NULL DEFAULT '',
  group_id VARCHAR(64) NOT NULL DEFAULT '',
  confidence FLOAT NOT NULL DEFAULT 0,
  type VARCHAR(16) NOT NULL DEFAULT '',
  comment TEXT NOT NULL DEFAULT '',
  fk_status INT NOT NULL DEFAULT 0,
  ocr_languages VARCHAR(255) NOT NULL DEFAULT '',
  locked TINYINT(1) NOT NULL DEFAULT 0,
  fk_blocker INT NOT NULL DEFAULT 0,
  INDEX (fk_category),
  INDEX (group_id)
);

CREATE TABLE statuses (
  pk_id INT AUTO_INCREMENT PRIMARY KEY,
  name VARCHAR(255) NOT NULL DEFAULT '',
  access VARCHAR(1024) NOT NULL DEFAULT '',
  fk_category INT NOT NULL DEFAULT 0
);

CREATE TABLE rules (
  pk_id INT AUTO_INCREMENT PRIMARY KEY,
  name VARCHAR(255) NOT NULL DEFAULT '',
  `condition` TEXT NOT NULL DEFAULT '',
  output_directory VARCHAR(1024) NOT NULL DEFAULT '',
  email VARCHAR(255) NOT NULL DEFAULT '',
  use_output_directory TINYINT(1) NOT NULL DEFAULT 0,
  use_email TINYINT(1) NOT NULL DEFAULT 0,
  spellcheck TINYINT(1) NOT NULL DEFAULT 0,
  access VARCHAR(1024) NOT NULL DEFAULT ''
);

-- category_access: comma-separated category ids the role's users see.
CREATE TABLE roles (
  pk_id INT AUTO_INCREMENT PRIMARY KEY,
  name VARCHAR(255) NOT NULL DEFAULT '',
  category_access VARCHAR(1024) NOT NULL DEFAULT ''
);

-- password: the Telvanor.Security.Encryptor output (Base64, IV first).
CREATE TABLE users (
  pk_id INT AUTO_INCREMENT PRIMARY KEY,
  name VARCHAR(255) NOT NULL DEFAULT '',
  password VARCHAR(512) NOT NULL DEFAULT '',
  output_directory VARCHAR(1024) NOT NULL DEFAULT '',
  email VARCHAR(255) NOT NULL DEFAULT '',
  fk_role INT NOT NULL DEFAULT 0
);

CREATE TABLE tasks (
  pk_id INT AUTO_INCREMENT PRIMARY KEY,
  fk_document INT NOT NULL DEFAULT 0
);

-- type: Kernel MessageType (0 Info, 1 Debug, 2 Critical); an empty user marks a system entry.
CREATE TABLE logs (
  pk_id INT AUTO_INCREMENT PRIMARY KEY,
  user VARCHAR(255) NOT NULL DEFAULT '',
  date DATETIME(3) NOT NULL DEFAULT CURRENT_TIMESTAMP(3),
  type INT NOT NULL DEFAULT 0,
  message TEXT NOT NULL DEFAULT '',
  INDEX (date)
);

CREATE TABLE document_signatures (
  pk_id INT AUTO_INCREMENT PRIMARY KEY,
  fk_document INT NOT NULL DEFAULT 0,
  signature LONGBLOB NULL
);

CREATE TABLE user_signatures (
  pk_id INT AUTO_INCREMENT PRIMARY KEY,
  fk_user INT NOT NULL DEFAULT 0,
  signatureserialnumber VARCHAR(255) NOT NULL DEFAULT ''
);

-- Seed. Category names are the English captions looked up by name; category 1 is the default
-- that unmatched documents keep, rule 1 the placeholder the rule run skips.
INSERT INTO categories (pk_id, name, languages) VALUES
  (1, 'Basic', 'eng'), (2, 'Contract', 'eng'), (3, 'Invoice', 'eng'), (4, 'Cache', 'eng'),
  (5, 'System', 'eng'), (6, 'Archive', 'eng'), (7, 'Software', 'eng'),
  (8, 'Document categories', 'eng');
-- Role 1 is the administrator role (User.IsAdministrator).
INSERT INTO roles (pk_id, name, category_access) VALUES
  (1, 'Administrator', '1,2,3,4,5,6,7,8'), (2, 'Supervisor', '1,2,3,4,6'),
  (3, 'Manager', '1,2,3,4,6'), (4, 'User', '1,2,3,4,6');
-- Login admin, password admin.
INSERT INTO users (pk_id, name, password, fk_role) VALUES
  (1, 'admin', 'CkgDbCA1NKHxZCKY0qnHy3t7h6X8QoFB5yU4obYwPyw=', 1);
INSERT INTO statuses (pk_id, name, access, fk_category) VALUES (1, 'New', '', 1);
INSERT INTO rules (pk_id, name) VALUES (1, 'Default');

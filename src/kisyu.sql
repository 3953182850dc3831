CREATE DATABASE IF NOT EXISTS pachinko;
CREATE OR REPLACE USER pachinko@localhost IDENTIFIED BY 'pachinko';
GRANT ALL ON pachinko.* TO pachinko@localhost;
CREATE TABLE IF NOT EXISTS pachinko.kisyu (name VARCHAR(100) PRIMARY KEY, spec TEXT NOT NULL);

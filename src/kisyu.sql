CREATE DATABASE IF NOT EXISTS pachinko;
GRANT ALL ON pachinko.* TO pachinko@localhost IDENTIFIED BY 'pachinko';
CREATE TABLE IF NOT EXISTS pachinko.kisyu (name VARCHAR(100) PRIMARY KEY, spec TEXT NOT NULL);

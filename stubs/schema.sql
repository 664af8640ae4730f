-- Schema of the AS server stand-in (MariaDB): the tables and columns the program's SQL names,
-- and aslist_d for the processing records of command 110. Load: mariadb < schema.sql
CREATE DATABASE IF NOT EXISTS asmate CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'asmate'@'localhost' IDENTIFIED BY 'asmate';
GRANT ALL PRIVILEGES ON asmate.* TO 'asmate'@'localhost';
USE asmate;
DROP TABLE IF EXISTS office, local_user, customer, product, ascode, aslist_m, aslist_d;
CREATE TABLE office (
  code INT PRIMARY KEY, compname VARCHAR(50), ceoname VARCHAR(30), compsn VARCHAR(20),
  addr1 VARCHAR(100), addr2 VARCHAR(100), telno1 VARCHAR(20), hpno VARCHAR(20));
CREATE TABLE local_user (
  code VARCHAR(10) PRIMARY KEY, pdakey VARCHAR(20), ocode INT, name VARCHAR(30), hpno VARCHAR(20),
  loginid VARCHAR(20), loginpwd VARCHAR(20), pdause INT DEFAULT 0);
CREATE TABLE customer (
  code VARCHAR(10) PRIMARY KEY, compname VARCHAR(50), compalias VARCHAR(30), ceoname VARCHAR(30),
  compsn VARCHAR(20), telno1 VARCHAR(20), fax VARCHAR(20), hpno VARCHAR(20), zipcode VARCHAR(10),
  addr1 VARCHAR(100), addr2 VARCHAR(100), status VARCHAR(30), item VARCHAR(30), bigo VARCHAR(200),
  email VARCHAR(50), charge VARCHAR(10));
CREATE TABLE product (
  code VARCHAR(10) PRIMARY KEY, name VARCHAR(50), norm VARCHAR(30), hidden INT DEFAULT 0, bcode VARCHAR(20));
CREATE TABLE ascode (
  code INT, pcode VARCHAR(10), part INT, name VARCHAR(50), amount INT DEFAULT 0, PRIMARY KEY (pcode, part, code));
CREATE TABLE aslist_m (
  code INT PRIMARY KEY, state INT DEFAULT 0, resvdate2 VARCHAR(10), resvtime2 VARCHAR(5),
  ccode VARCHAR(10), pcode VARCHAR(10), dealbigo VARCHAR(200), charge VARCHAR(10) DEFAULT '');
CREATE TABLE aslist_d (
  mcode INT, pcode VARCHAR(10), rcode VARCHAR(10), tcode VARCHAR(10), amount DOUBLE,
  free VARCHAR(1), ccode VARCHAR(10), memo VARCHAR(200));

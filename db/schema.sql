-- Taltalia's databases in their plainest form, as the forms read and write them.
-- dbo is the main database (constr), acc holds the accounts, somo is the reservation database (constr1).
CREATE DATABASE dbo;
CREATE DATABASE acc;
CREATE DATABASE somo;

USE dbo;
CREATE TABLE system_version (version VARCHAR(20) NOT NULL);
CREATE TABLE bank (inc INT PRIMARY KEY, lname VARCHAR(100));
CREATE TABLE currency (inc INT PRIMARY KEY, alias VARCHAR(10));
CREATE TABLE cash_category_ehi (id INT PRIMARY KEY, name VARCHAR(100));
CREATE TABLE Tranfer_type_ehi (id INT PRIMARY KEY, name VARCHAR(100));
CREATE TABLE opaning_bal_ehi (id INT AUTO_INCREMENT PRIMARY KEY, book_id INT, bank_id INT, amount DECIMAL(18,2));
CREATE TABLE bank_book_ehi (id INT AUTO_INCREMENT PRIMARY KEY, cdate DATE, cat_id INT, bank_id INT, tranfer_type_id INT,
  bank_ref VARCHAR(50), cash_methord INT, amount DECIMAL(18,2), note VARCHAR(255), val INT, req INT);
CREATE TABLE excursion (id INT PRIMARY KEY, name VARCHAR(100));
CREATE TABLE transfertype (id INT PRIMARY KEY, name VARCHAR(100));
CREATE TABLE city (id INT PRIMARY KEY, name VARCHAR(100));
CREATE TABLE hotel (id INT PRIMARY KEY, name VARCHAR(100), city INT, samohotelid INT);
CREATE TABLE pricezone (id INT PRIMARY KEY, name VARCHAR(100));
CREATE TABLE pricezoneallocation (id INT AUTO_INCREMENT PRIMARY KEY, city INT, pricezone INT);
CREATE TABLE rate (id INT AUTO_INCREMENT PRIMARY KEY, excursion INT, tranfertype INT, currency INT, pricezone INT,
  price DECIMAL(18,2), val INT);
CREATE TABLE agent (id INT PRIMARY KEY, name VARCHAR(100), samoid INT);
CREATE TABLE users (id INT PRIMARY KEY, name VARCHAR(100));
CREATE TABLE status_c (id INT PRIMARY KEY, name VARCHAR(50));
CREATE TABLE onlineselling (id INT AUTO_INCREMENT PRIMARY KEY, val INT, exdate DATE, guide INT, cliantrefno VARCHAR(50),
  localrefno VARCHAR(50), ticketno VARCHAR(50), agent INT, clientname VARCHAR(100), adult INT, child INT, infant INT,
  excursion INT, hotel INT, roomno VARCHAR(20), transfertype INT, whatsappno VARCHAR(30), put TIME, currency INT,
  price DECIMAL(18,2), discountgivenuser INT, dpercentage DECIMAL(18,2), dvalue DECIMAL(18,2), damount DECIMAL(18,2),
  sellingprice DECIMAL(18,2), note VARCHAR(255), cashcollected INT);
CREATE TABLE tr (id INT AUTO_INCREMENT PRIMARY KEY, trno VARCHAR(20), guide VARCHAR(100), excursion VARCHAR(100),
  agent VARCHAR(100), pax INT, fdate DATE, tdate DATE, days INT,
  freedays INT, dayrate DECIMAL(18,2), otheramount DECIMAL(18,2), total DECIMAL(18,2), note VARCHAR(255),
  cuser VARCHAR(50), cdt DATETIME, euser VARCHAR(50), edt DATETIME, paydate DATE, paymethod VARCHAR(30),
  paidamount DECIMAL(18,2), payref VARCHAR(50), status INT, firstap INT);
CREATE TABLE expences (id INT AUTO_INCREMENT PRIMARY KEY, sheetno VARCHAR(20), edate DATE, name VARCHAR(100),
  description VARCHAR(255), amount DECIMAL(18,2), paydate DATE, paymethod VARCHAR(30), payref VARCHAR(50),
  cuser VARCHAR(50), cdt DATETIME, euser VARCHAR(50), edt DATETIME, status INT, firstap INT, secondap INT,
  complet_status INT);

USE acc;
CREATE TABLE account (inc INT PRIMARY KEY, accnumber VARCHAR(50), bank INT, currency INT);

USE somo;
CREATE TABLE claim (inc INT PRIMARY KEY, partner INT, ndog INT);
CREATE TABLE people (id INT AUTO_INCREMENT PRIMARY KEY, claim INT, human VARCHAR(10), name VARCHAR(100));
CREATE TABLE [order] (id INT AUTO_INCREMENT PRIMARY KEY, claim INT, hotel INT);

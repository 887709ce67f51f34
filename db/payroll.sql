-- Schema and seed data of the payroll database. Loading it again resets both.
CREATE DATABASE IF NOT EXISTS payroll;
USE payroll;
CREATE USER IF NOT EXISTS 'payroll'@'localhost' IDENTIFIED BY 'payroll';
GRANT SELECT, INSERT, UPDATE, DELETE ON payroll.* TO 'payroll'@'localhost';

DROP TABLE IF EXISTS Leaves;
DROP TABLE IF EXISTS Address;

CREATE TABLE Address (
  EmpID VARCHAR(10) NOT NULL PRIMARY KEY,
  FirstName VARCHAR(30) NOT NULL,
  LastName VARCHAR(30) NOT NULL,
  Street VARCHAR(60) NOT NULL,
  City VARCHAR(30) NOT NULL,
  State CHAR(2) NOT NULL,
  Zip VARCHAR(10) NOT NULL
);

-- Date is text in the short-date form MM/dd/yyyy that the form's date picker shows.
CREATE TABLE Leaves (
  LeaveID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  EmpID VARCHAR(10) NOT NULL,
  Date VARCHAR(10) NOT NULL,
  Reason VARCHAR(60) NOT NULL,
  PaidorUnPaid VARCHAR(10) NOT NULL,
  Approved VARCHAR(3) NOT NULL,
  FOREIGN KEY (EmpID) REFERENCES Address (EmpID)
);

INSERT INTO Address VALUES
  ('E101', 'Maria', 'Lopez', '12 Oak Street', 'Springfield', 'IL', '62701'),
  ('E102', 'James', 'Carter', '48 Elm Avenue', 'Madison', 'WI', '53703'),
  ('E103', 'Aiko', 'Tanaka', '7 Pine Road', 'Dayton', 'OH', '45402'),
  ('E104', 'Samuel', 'Brooks', '230 Lake Drive', 'Fresno', 'CA', '93721');

INSERT INTO Leaves (EmpID, Date, Reason, PaidorUnPaid, Approved) VALUES
  ('E101', '01/12/2026', 'Vacation', 'Paid', 'Yes'),
  ('E101', '03/03/2026', 'Doctor visit', 'Paid', 'Yes'),
  ('E101', '06/22/2026', 'Family event', 'UnPaid', 'No'),
  ('E102', '02/16/2026', 'Sick day', 'Paid', 'Yes'),
  ('E102', '09/08/2026', 'Moving house', 'UnPaid', 'Yes');

CREATE DATABASE IF NOT EXISTS tortevik CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'tortevik'@'localhost' IDENTIFIED BY 'tortevik';
GRANT ALL PRIVILEGES ON tortevik.* TO 'tortevik'@'localhost';
USE tortevik;
CREATE TABLE IF NOT EXISTS records (
    ID INT AUTO_INCREMENT PRIMARY KEY,
    classID VARCHAR(20),
    name VARCHAR(50),
    project VARCHAR(50),
    time DATE,
    pay DECIMAL(10,2),
    spay DECIMAL(10,2),
    text VARCHAR(255)
);
CREATE TABLE IF NOT EXISTS students (
    classID VARCHAR(20) PRIMARY KEY,
    name VARCHAR(50)
);

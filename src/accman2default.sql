-- Schema of the SAM database. The default database accman2default.db3 is made from this file;
-- the program copies it to accman2.db3 in its data folder on the first start (main.checkDB).
CREATE TABLE accounts (
    accountID INTEGER PRIMARY KEY,
    accountName TEXT,
    committeeName1 TEXT,
    committeeName2 TEXT,
    committeeName3 TEXT
);
CREATE TABLE accountRecords (
    arecID INTEGER PRIMARY KEY,
    accountID INTEGER,
    blockID INTEGER,
    firstName TEXT,
    lastName TEXT,
    title TEXT,
    dsPrimary TEXT,
    dsBackup TEXT,
    com1 INTEGER,
    com2 INTEGER,
    com3 INTEGER,
    password TEXT,
    telephone1 TEXT,
    telephone2 TEXT,
    email TEXT,
    address TEXT,
    dsData TEXT
);
CREATE TABLE chartObjects (
    accountID INTEGER,
    arecID INTEGER,
    blockID INTEGER,
    objtype TEXT,
    monumber INTEGER,
    lxs INTEGER,
    tys INTEGER,
    rxf INTEGER,
    byf INTEGER,
    startOrgBlk INTEGER,
    endOrgBlk INTEGER,
    ilineType INTEGER,
    dsPrimary TEXT,
    dsBackup TEXT,
    dsPtype TEXT,
    dsStype TEXT,
    aobjnum1 INTEGER,
    aobjnum2 INTEGER,
    aobjnum3 INTEGER,
    aobjnum4 INTEGER,
    pcmidX INTEGER,
    pcmidY INTEGER,
    label TEXT,
    com1 TEXT,
    com2 TEXT,
    com3 TEXT
);
CREATE TABLE noteCards (
    arecID INTEGER,
    accountID INTEGER,
    accountName TEXT,
    cardTitle TEXT,
    note TEXT
);
-- The first row is the default record; a user is registered once a second row is added.
CREATE TABLE registration (
    fname TEXT,
    lname TEXT,
    organization TEXT,
    password TEXT,
    lastupdate TEXT,
    registered INTEGER
);
INSERT INTO registration VALUES ('', '', '', '', '', 0);
-- A row here names the account whose chart opens at start-up.
CREATE TABLE environmentSetup (
    bootaccountID INTEGER,
    bootaccountName TEXT,
    windowTop INTEGER,
    windowLeft INTEGER,
    windowWidth INTEGER,
    windowHeight INTEGER
);

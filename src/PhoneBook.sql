CREATE TABLE Book (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Cellular TEXT,
    City TEXT,
    Country TEXT,
    Description TEXT,
    Email TEXT,
    FirstName TEXT,
    HomeFax TEXT,
    HomePage TEXT,
    HomePhone1 TEXT,
    HomePhone2 TEXT,
    HomePhone3 TEXT,
    State_Province TEXT,
    LastName TEXT,
    PostCode TEXT,
    StreetAddress TEXT,
    WorkFax TEXT,
    WorkPhone1 TEXT,
    WorkPhone2 TEXT,
    WorkPhone3 TEXT,
    Picture BLOB
);
CREATE TABLE Special (
    Name TEXT PRIMARY KEY,
    Phone TEXT,
    Description TEXT
);
CREATE TABLE Sample (
    LastName TEXT,
    FirstName TEXT,
    HomePhone1 TEXT
);
INSERT INTO Sample (LastName, FirstName, HomePhone1) VALUES ('Adams', 'Anna', '555-0101');
INSERT INTO Sample (LastName, FirstName, HomePhone1) VALUES ('Brown', 'Ben', '555-0102');
INSERT INTO Sample (LastName, FirstName, HomePhone1) VALUES ('Clark', 'Cora', '555-0103');

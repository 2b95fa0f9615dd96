CREATE TABLE IF NOT EXISTS Customers (
    cust_pk INTEGER PRIMARY KEY AUTOINCREMENT,
    cust_FirstName TEXT,
    cust_MiddleName TEXT,
    cust_LastName TEXT
);

CREATE TABLE IF NOT EXISTS Orders (
    or_pk INTEGER PRIMARY KEY AUTOINCREMENT,
    or_cust_pk INTEGER NOT NULL REFERENCES Customers (cust_pk),
    or_ponumber TEXT,
    or_Created DATETIME
);

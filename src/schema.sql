CREATE TABLE Users (
    UserID TEXT PRIMARY KEY,
    EmailAddress TEXT,
    ScramblePadPin TEXT,
    LastLoginDate TEXT
);

CREATE TABLE Auditing (
    AuditID INTEGER PRIMARY KEY,
    AuditDate TEXT NOT NULL,
    UserID TEXT,
    Activity TEXT NOT NULL,
    Description TEXT,
    ID1 INTEGER NOT NULL,
    ID2 INTEGER NOT NULL
);

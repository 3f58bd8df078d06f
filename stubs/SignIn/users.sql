-- Sample users for the sign-in stand-in: alice has no pin yet; bob has the pin 2468 and an e-mail address.
INSERT INTO Users (UserID, EmailAddress, ScramblePadPin) VALUES ('alice', NULL, NULL);
INSERT INTO Users (UserID, EmailAddress, ScramblePadPin) VALUES ('bob', 'bob@example.com', '2468');

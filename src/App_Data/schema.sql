-- The site's database; start.sh makes App_Data/ePadInk.db from this file when it is missing.
CREATE TABLE tblLogin (LoginName TEXT PRIMARY KEY, Password TEXT NOT NULL, UserType TEXT NOT NULL);
INSERT INTO tblLogin VALUES ('admin', 'admin', '1'), ('signer', 'signer', '2');
CREATE TABLE tblUserInformation (UserID INTEGER PRIMARY KEY AUTOINCREMENT, FirstName TEXT, LastName TEXT,
  SSN TEXT, Email TEXT, Phone TEXT, Address1 TEXT, Address2 TEXT, City TEXT, State TEXT, Zip TEXT,
  Country TEXT, CCNo TEXT, CCExpDate TEXT, SignatureImage BLOB);

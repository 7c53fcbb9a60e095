-- The database of the temporary pin code page, with its plainest seed data.
CREATE TABLE SystemSettings (Name VARCHAR(100) PRIMARY KEY, Value VARCHAR(4000) NOT NULL DEFAULT '');
INSERT INTO SystemSettings (Name, Value) VALUES
  ('BuildNo', '1'),
  ('Version', '1.0'),
  ('SiteURL', 'http://127.0.0.1:8080/'),
  ('MailServer', 'localhost'),
  ('MailServerPort', '2525'),
  ('MailTLS', 'False'),
  ('MB_SMTPAddress', 'pincodes@localhost'),
  ('MB_SendViaMB', 'False'),
  ('MB_DomainName', ''),
  ('MB_UserName', ''),
  ('MB_Password', ''),
  ('DialogLogoFileName', ''),
  ('TempPinCodeLength', '6'),
  ('TempPinCodeExpires', '5'),
  ('CSSStyling', 'body { font-family: Verdana, sans-serif; font-size: 0.8em; }');

CREATE TABLE Users (UserID INTEGER PRIMARY KEY, FirstName VARCHAR(100) NOT NULL, Surname VARCHAR(100) NOT NULL, TempPinCodeEmailAddress VARCHAR(255) NOT NULL DEFAULT '');
INSERT INTO Users (UserID, FirstName, Surname, TempPinCodeEmailAddress) VALUES
  (1, 'Alice', 'Smith', 'alice@localhost'),
  (2, 'Bob', 'Jones', '');

CREATE TABLE PasswordLists (PasswordListID INTEGER PRIMARY KEY, PasswordList VARCHAR(255) NOT NULL, ImageFileName VARCHAR(255) NOT NULL DEFAULT '');
INSERT INTO PasswordLists (PasswordListID, PasswordList, ImageFileName) VALUES
  (1, 'Servers & Routers', 'server.png'),
  (2, 'Web Sites', '');

CREATE TABLE PasswordListAccess (PasswordListID INTEGER NOT NULL, UserID INTEGER NOT NULL, PRIMARY KEY (PasswordListID, UserID));
INSERT INTO PasswordListAccess (PasswordListID, UserID) VALUES (1, 1), (2, 1), (1, 2);

CREATE TABLE Auditing (AuditID INTEGER PRIMARY KEY, UserID INTEGER NOT NULL, Activity VARCHAR(255) NOT NULL, Description VARCHAR(4000) NOT NULL,
  PasswordListID INTEGER NOT NULL, PasswordID INTEGER NOT NULL, AuditDate DATETIME NOT NULL);

CREATE TABLE DebugInfo (DebugID INTEGER PRIMARY KEY, Title VARCHAR(255) NOT NULL, Details TEXT NOT NULL, Level VARCHAR(50) NOT NULL, DebugDate DATETIME NOT NULL);

-- Main.accdb: user record, supplier, countries, chefs, internet links (m_ConMain).
CREATE TABLE MyRec (
  FirstName TEXT DEFAULT '',
  LastName TEXT DEFAULT '',
  Adress1 TEXT DEFAULT '',
  Adress2 TEXT DEFAULT '',
  Zip TEXT DEFAULT '',
  Town TEXT DEFAULT '',
  County TEXT DEFAULT '',
  Country TEXT DEFAULT '',
  Telefon TEXT DEFAULT '',
  Fax TEXT DEFAULT '',
  "E-MailAdress" TEXT DEFAULT '',
  LanguageScreen TEXT DEFAULT '',
  LanguagePrint TEXT DEFAULT '',
  Currency TEXT DEFAULT '',
  UseWord BOOLEAN DEFAULT 0,
  UseOutlook BOOLEAN DEFAULT 0,
  ShowWebInOwnBrowser BOOLEAN DEFAULT 0,
  DatabasePath TEXT DEFAULT '',
  DatabasePathCigars TEXT DEFAULT '',
  DatabasePathDrinks TEXT DEFAULT '',
  DatabasePathWine TEXT DEFAULT '',
  DatabaseRecipePic TEXT DEFAULT '',
  PaswordDatabase TEXT DEFAULT '',
  SMTPserver TEXT,
  SMPTLogON BOOLEAN DEFAULT 0,
  UserName TEXT DEFAULT '',
  Password TEXT DEFAULT '',
  Port INTEGER DEFAULT 25,
  RegistrationKey TEXT,
  RegistrationID TEXT,
  HardDiskSerial TEXT,
  DateRegister DATETIME
);

CREATE TABLE Supplier (
  SupplierSMTPServer TEXT DEFAULT '',
  SupplierEmailSysResponse TEXT DEFAULT ''
);

CREATE TABLE Country (
  Country TEXT DEFAULT '',
  CountryLanguage TEXT DEFAULT '',
  Currency TEXT DEFAULT ''
);

CREATE TABLE Chef (
  LineCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  Language TEXT DEFAULT '',
  ChefName TEXT DEFAULT '',
  ChefNote TEXT DEFAULT '',
  ChefPicture BLOB
);

CREATE TABLE DatabaseRecipe (
  DatabaseID INTEGER PRIMARY KEY AUTOINCREMENT
);

CREATE TABLE InternetGroup (
  GroupNumber INTEGER PRIMARY KEY AUTOINCREMENT,
  GroupTextEnglish TEXT DEFAULT '',
  GroupTextYourLanguage TEXT DEFAULT ''
);

CREATE TABLE InternetType (
  TypeID INTEGER PRIMARY KEY AUTOINCREMENT,
  GroupNumber INTEGER DEFAULT 0,
  TypeTextEnglish TEXT DEFAULT '',
  TypeTextYourLanguage TEXT
);

CREATE TABLE InternetLinks (
  LinkID INTEGER PRIMARY KEY AUTOINCREMENT,
  LinkGroupID INTEGER DEFAULT 0,
  LinkTypeID INTEGER DEFAULT 0,
  LinkGroupName TEXT DEFAULT '',
  LinkTypeName TEXT DEFAULT '',
  LinkLanguage TEXT DEFAULT '',
  LinkCountry TEXT DEFAULT '',
  LinkName TEXT DEFAULT '',
  LinkHyper TEXT DEFAULT '',
  LinkUserName TEXT DEFAULT '',
  LinkPassWord TEXT DEFAULT '',
  LinkNote TEXT DEFAULT '',
  LinkInDatabase DATETIME,
  LinkLastUsed DATETIME,
  LinkFavourite BOOLEAN DEFAULT 0,
  LinkInWebBrowser BOOLEAN DEFAULT 0
);

INSERT INTO MyRec (LanguageScreen, LanguagePrint, Country, Currency, "E-MailAdress",
  UseWord, UseOutlook, PaswordDatabase, SMTPserver, Port, RegistrationKey, DateRegister)
VALUES ('English', 'English', 'England', 'GBP', 'user@localhost',
  1, 1, 'TheGoodLife', 'localhost', 25, NULL, NULL);

INSERT INTO Supplier (SupplierSMTPServer, SupplierEmailSysResponse)
VALUES ('localhost', 'support@localhost');

INSERT INTO Country (Country, CountryLanguage, Currency) VALUES ('England', 'English', 'GBP');
INSERT INTO Country (Country, CountryLanguage, Currency) VALUES ('USA', 'English', 'USD');
INSERT INTO Country (Country, CountryLanguage, Currency) VALUES ('Norway', 'Norwegian', 'NOK');
INSERT INTO Country (Country, CountryLanguage, Currency) VALUES ('Denmark', 'Danish', 'DKK');
INSERT INTO Country (Country, CountryLanguage, Currency) VALUES ('Sweden', 'Swedish', 'SEK');
INSERT INTO Country (Country, CountryLanguage, Currency) VALUES ('Germany', 'German', 'EUR');
INSERT INTO Country (Country, CountryLanguage, Currency) VALUES ('France', 'French', 'EUR');
INSERT INTO Country (Country, CountryLanguage, Currency) VALUES ('Italy', 'Italian', 'EUR');
INSERT INTO Country (Country, CountryLanguage, Currency) VALUES ('Spain', 'Spanish', 'EUR');

INSERT INTO InternetGroup (GroupNumber, GroupTextEnglish, GroupTextYourLanguage) VALUES (1, 'Food Recipes', 'Food Recipes');
INSERT INTO InternetGroup (GroupNumber, GroupTextEnglish, GroupTextYourLanguage) VALUES (2, 'Wines', 'Wines');
INSERT INTO InternetGroup (GroupNumber, GroupTextEnglish, GroupTextYourLanguage) VALUES (3, 'Drinks', 'Drinks');
INSERT INTO InternetGroup (GroupNumber, GroupTextEnglish, GroupTextYourLanguage) VALUES (4, 'Cigars', 'Cigars');
INSERT INTO InternetGroup (GroupNumber, GroupTextEnglish, GroupTextYourLanguage) VALUES (5, 'Party', 'Party');

INSERT INTO InternetType (TypeID, GroupNumber, TypeTextEnglish, TypeTextYourLanguage) VALUES (1, 1, 'Recipes', 'Recipes');
INSERT INTO InternetType (TypeID, GroupNumber, TypeTextEnglish, TypeTextYourLanguage) VALUES (2, 1, 'Cooking Tips', 'Cooking Tips');
INSERT INTO InternetType (TypeID, GroupNumber, TypeTextEnglish, TypeTextYourLanguage) VALUES (3, 2, 'Wineyards', 'Wineyards');
INSERT INTO InternetType (TypeID, GroupNumber, TypeTextEnglish, TypeTextYourLanguage) VALUES (4, 2, 'Wine Shops', 'Wine Shops');
INSERT INTO InternetType (TypeID, GroupNumber, TypeTextEnglish, TypeTextYourLanguage) VALUES (5, 3, 'Drink Recipes', 'Drink Recipes');
INSERT INTO InternetType (TypeID, GroupNumber, TypeTextEnglish, TypeTextYourLanguage) VALUES (6, 4, 'Cigar Shops', 'Cigar Shops');
INSERT INTO InternetType (TypeID, GroupNumber, TypeTextEnglish, TypeTextYourLanguage) VALUES (7, 5, 'Party Supplies', 'Party Supplies');

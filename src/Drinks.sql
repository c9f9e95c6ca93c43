-- Drinks.accdb: drinks, groups, types, tips (m_ConDrinks).
CREATE TABLE Drinks (
  LineCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  DrinkName TEXT DEFAULT '',
  DrinkType TEXT DEFAULT '',
  DrinkGroup TEXT DEFAULT '',
  DrinkCountry TEXT DEFAULT '',
  DrinkLanguage TEXT DEFAULT '',
  DrinkAuthor TEXT DEFAULT '',
  DrinkRecipe TEXT DEFAULT '',
  DrinkInstruction TEXT DEFAULT '',
  DrinkNotes TEXT DEFAULT '',
  DrinksServes INTEGER DEFAULT 0,
  DrinkPicture BLOB,
  DrinkDateInDatabase DATETIME,
  DrinkFavorite BOOLEAN DEFAULT 0
);

CREATE TABLE DrinkGroup (
  DrinkGroupNo INTEGER PRIMARY KEY AUTOINCREMENT,
  DrinkGroup TEXT DEFAULT '',
  DrinkGroupYourText TEXT DEFAULT '',
  DrinkGroupDescription TEXT DEFAULT ''
);

CREATE TABLE DrinkType (
  TypeID INTEGER PRIMARY KEY AUTOINCREMENT,
  DrinkType TEXT DEFAULT '',
  DrinkTypeComment TEXT DEFAULT ''
);

CREATE TABLE DrinkTips (
  DrinkNo INTEGER PRIMARY KEY AUTOINCREMENT,
  Language TEXT DEFAULT '',
  CategoryNo INTEGER DEFAULT 0,
  CategoryText TEXT DEFAULT '',
  TipsName TEXT DEFAULT '',
  TipSource TEXT DEFAULT '',
  TipsText TEXT DEFAULT ''
);

CREATE TABLE DrinksTipsCategory (
  CategoryNo INTEGER PRIMARY KEY AUTOINCREMENT,
  Language TEXT DEFAULT '',
  CategoryText TEXT DEFAULT ''
);

INSERT INTO DrinkGroup (DrinkGroupNo, DrinkGroup, DrinkGroupYourText) VALUES (1, 'Cocktails', 'Cocktails');
INSERT INTO DrinkGroup (DrinkGroupNo, DrinkGroup, DrinkGroupYourText) VALUES (2, 'Long Drinks', 'Long Drinks');
INSERT INTO DrinkGroup (DrinkGroupNo, DrinkGroup, DrinkGroupYourText) VALUES (3, 'Shots', 'Shots');
INSERT INTO DrinkGroup (DrinkGroupNo, DrinkGroup, DrinkGroupYourText) VALUES (4, 'Punches', 'Punches');
INSERT INTO DrinkGroup (DrinkGroupNo, DrinkGroup, DrinkGroupYourText) VALUES (5, 'Hot Drinks', 'Hot Drinks');
INSERT INTO DrinkGroup (DrinkGroupNo, DrinkGroup, DrinkGroupYourText) VALUES (6, 'Non-alcoholic', 'Non-alcoholic');

INSERT INTO DrinkType (TypeID, DrinkType) VALUES (1, 'Gin');
INSERT INTO DrinkType (TypeID, DrinkType) VALUES (2, 'Vodka');
INSERT INTO DrinkType (TypeID, DrinkType) VALUES (3, 'Rum');
INSERT INTO DrinkType (TypeID, DrinkType) VALUES (4, 'Whisky');
INSERT INTO DrinkType (TypeID, DrinkType) VALUES (5, 'Brandy');
INSERT INTO DrinkType (TypeID, DrinkType) VALUES (6, 'Tequila');
INSERT INTO DrinkType (TypeID, DrinkType) VALUES (7, 'Liqueur');
INSERT INTO DrinkType (TypeID, DrinkType) VALUES (8, 'Wine');
INSERT INTO DrinkType (TypeID, DrinkType) VALUES (9, 'Juice');

INSERT INTO DrinksTipsCategory (CategoryNo, Language, CategoryText) VALUES (1, 'English', 'General');
INSERT INTO DrinksTipsCategory (CategoryNo, Language, CategoryText) VALUES (2, 'English', 'Glasses');
INSERT INTO DrinksTipsCategory (CategoryNo, Language, CategoryText) VALUES (3, 'English', 'Bar Tools');

-- frmDrinks_Activated moves to the last drink, so the table starts with one plain row.
INSERT INTO Drinks (DrinkName, DrinkType, DrinkGroup, DrinkCountry, DrinkLanguage, DrinkAuthor,
  DrinkRecipe, DrinkInstruction, DrinksServes)
VALUES ('Gin and Tonic', 'Gin', 'Long Drinks', 'England', 'English', 'N/A',
  '4 cl gin' || char(13) || char(10) || '12 cl tonic water' || char(13) || char(10) || 'ice, a slice of lemon',
  'Fill a glass with ice, pour in the gin, top up with tonic water and add the lemon.', 1);

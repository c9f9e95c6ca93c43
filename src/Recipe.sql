-- Recipe.accdb (template) and Recipe_English.accdb: recipes, types, cookbook, tips, menus (m_ConRecipe).
CREATE TABLE Recipe (
  RecipeCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  RecipeLanguage TEXT DEFAULT '',
  RecipeCountry TEXT DEFAULT '',
  RecipeType TEXT DEFAULT '',
  RecipeTypeCounter INTEGER DEFAULT 0,
  Name TEXT DEFAULT '',
  Author TEXT DEFAULT '',
  PictureAuthor TEXT DEFAULT '',
  DifGrad TEXT DEFAULT '',
  Serves INTEGER DEFAULT 0,
  PreTime INTEGER DEFAULT 0,
  CookTime INTEGER DEFAULT 0,
  SubTime INTEGER DEFAULT 0,
  Ingredients TEXT DEFAULT '',
  Instructions TEXT DEFAULT '',
  Notes TEXT DEFAULT '',
  FavoriteDish BOOLEAN DEFAULT 0,
  Picture TEXT DEFAULT ''
);

CREATE TABLE RecipeTypeLanguage (
  TypeCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  TypeName TEXT DEFAULT ''
);

CREATE TABLE Cookbook (
  UseDefault BOOLEAN DEFAULT 0,
  UseWord BOOLEAN DEFAULT 0,
  UseHTML BOOLEAN DEFAULT 0,
  FontNameFront TEXT DEFAULT '',
  FontNameIn TEXT DEFAULT '',
  FontSizeFront INTEGER DEFAULT 0,
  FontSizeIn INTEGER DEFAULT 0,
  FrontTextColor TEXT DEFAULT '',
  FrontPageText TEXT DEFAULT '',
  FrontPicture BLOB,
  WatermarkPicture BLOB
);

CREATE TABLE CookTips (
  CookNo INTEGER PRIMARY KEY AUTOINCREMENT,
  TipsName TEXT DEFAULT '',
  TipSource TEXT DEFAULT '',
  CategoryNo INTEGER DEFAULT 0,
  CategoryText TEXT DEFAULT '',
  TipsText TEXT DEFAULT ''
);

CREATE TABLE CookTipsCategory (
  CategoryNo INTEGER PRIMARY KEY AUTOINCREMENT,
  CategoryText TEXT DEFAULT ''
);

CREATE TABLE Dimension (
  RecordCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  DimMeasurement TEXT DEFAULT '',
  DimText TEXT DEFAULT ''
);

CREATE TABLE SearchRecipe (
  ID INTEGER DEFAULT 0,
  Name TEXT DEFAULT '',
  Ingredients TEXT DEFAULT '',
  Serves INTEGER DEFAULT 0
);

CREATE TABLE MenuHead (
  MenuCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  MenuDate DATETIME
);

CREATE TABLE Menus (
  MenuCounter INTEGER DEFAULT 0,
  MenuType INTEGER DEFAULT 0,
  MenuRecipeCounter INTEGER DEFAULT 0,
  MenuRecipe TEXT DEFAULT '',
  MenuDate DATETIME
);

CREATE TABLE RecipeWines (
  RecipeCounter INTEGER DEFAULT 0,
  RecipeName TEXT DEFAULT '',
  WineCounter INTEGER DEFAULT 0,
  WineName TEXT DEFAULT ''
);

INSERT INTO RecipeTypeLanguage (TypeCounter, TypeName) VALUES (1, 'Starters');
INSERT INTO RecipeTypeLanguage (TypeCounter, TypeName) VALUES (2, 'Soups');
INSERT INTO RecipeTypeLanguage (TypeCounter, TypeName) VALUES (3, 'Fish');
INSERT INTO RecipeTypeLanguage (TypeCounter, TypeName) VALUES (4, 'Meat');
INSERT INTO RecipeTypeLanguage (TypeCounter, TypeName) VALUES (5, 'Poultry');
INSERT INTO RecipeTypeLanguage (TypeCounter, TypeName) VALUES (6, 'Vegetarian');
INSERT INTO RecipeTypeLanguage (TypeCounter, TypeName) VALUES (7, 'Sauces');
INSERT INTO RecipeTypeLanguage (TypeCounter, TypeName) VALUES (8, 'Bread');
INSERT INTO RecipeTypeLanguage (TypeCounter, TypeName) VALUES (9, 'Cakes');
INSERT INTO RecipeTypeLanguage (TypeCounter, TypeName) VALUES (10, 'Desserts');

INSERT INTO Cookbook (UseDefault, UseWord, UseHTML, FontNameFront, FontNameIn,
  FontSizeFront, FontSizeIn, FrontTextColor, FrontPageText)
VALUES (1, 0, 0, 'Arial', 'Arial', 36, 10, 'Black', 'My Cookbook');

INSERT INTO CookTipsCategory (CategoryNo, CategoryText) VALUES (1, 'General');
INSERT INTO CookTipsCategory (CategoryNo, CategoryText) VALUES (2, 'Meat and Fish');
INSERT INTO CookTipsCategory (CategoryNo, CategoryText) VALUES (3, 'Vegetables');
INSERT INTO CookTipsCategory (CategoryNo, CategoryText) VALUES (4, 'Baking');

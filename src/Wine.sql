-- Wine.accdb: wines, texts, regions, wineyards, suppliers, brands, types, stock, tips (m_ConWine).
CREATE TABLE Wine (
  WineCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  WineName TEXT DEFAULT '',
  WineCountry TEXT DEFAULT '',
  WineRegion TEXT DEFAULT '',
  WineRegionID INTEGER NOT NULL DEFAULT 0,
  WineType TEXT DEFAULT '',
  WineBrand TEXT DEFAULT '',
  WineryName TEXT DEFAULT '',
  WineryNameID INTEGER NOT NULL DEFAULT 0,
  PercentAlcohol REAL DEFAULT 0,
  PercentSugar REAL DEFAULT 0,
  PercentAcid REAL DEFAULT 0,
  WineDateInDatabase DATETIME,
  WineBottlePic BLOB
);

CREATE TABLE WineText (
  TextCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  WineCounter INTEGER DEFAULT 0,
  WineLanguage TEXT DEFAULT '',
  WineDescription TEXT DEFAULT '',
  WineBlend TEXT DEFAULT '',
  WinePrice REAL DEFAULT 0,
  WinePriceDim TEXT DEFAULT '',
  WinePriceQuant REAL DEFAULT 0,
  WinePriceQuantDim TEXT DEFAULT '',
  WinePriceRevised DATETIME,
  WineSupplierID INTEGER DEFAULT 0,
  WineSupplierName TEXT DEFAULT '',
  WinePurchaseNumber TEXT DEFAULT '',
  WineReviewBy TEXT DEFAULT ''
);

CREATE TABLE WineRegion (
  LineCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  WineRegion TEXT DEFAULT '',
  WineCountry TEXT DEFAULT '',
  Description TEXT DEFAULT '',
  RegionMap BLOB
);

CREATE TABLE WineRegionDescription (
  Counter INTEGER PRIMARY KEY AUTOINCREMENT,
  LineCounter INTEGER DEFAULT 0,
  Descriptionlanguage TEXT DEFAULT '',
  Description TEXT DEFAULT '',
  WineCountry TEXT DEFAULT '',
  WineRegion TEXT DEFAULT ''
);

CREATE TABLE Wineyards (
  WineryCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  WineryCountry TEXT DEFAULT '',
  WineRegion TEXT DEFAULT '',
  WineRegionID INTEGER DEFAULT 0,
  WineryName TEXT DEFAULT '',
  WineryDescription TEXT DEFAULT '',
  WineryAddress TEXT DEFAULT '',
  WineryContact TEXT DEFAULT '',
  WineryPhone TEXT DEFAULT '',
  WineryFax TEXT DEFAULT '',
  WineryEmail TEXT DEFAULT '',
  WineryInternet TEXT DEFAULT '',
  OvernightStay BOOLEAN DEFAULT 0,
  OvernightStayPrice REAL DEFAULT 0,
  OvernightStayCurrency TEXT DEFAULT '',
  OvernightStayPhone TEXT DEFAULT '',
  OvernightStayFax TEXT DEFAULT '',
  OvernightStayMail TEXT DEFAULT '',
  Holiday BOOLEAN DEFAULT 0,
  HolidayPrice REAL DEFAULT 0,
  HolidayCurrency TEXT DEFAULT '',
  HolidayPhone TEXT DEFAULT '',
  HolidayFax TEXT DEFAULT '',
  HolidayMail TEXT DEFAULT '',
  WineTaste BOOLEAN DEFAULT 0,
  WineTastePrice REAL DEFAULT 0,
  WineTasteCurrency TEXT DEFAULT '',
  WineTastePhone TEXT DEFAULT '',
  WineTasteMail TEXT DEFAULT '',
  WineTasteFrom TEXT DEFAULT '',
  WineTasteTo TEXT DEFAULT '',
  WineryMap BLOB
);

CREATE TABLE WineyardPictures (
  PictureCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  WineryCounter INTEGER DEFAULT 0,
  PictureName TEXT DEFAULT '',
  PictureDescription TEXT DEFAULT '',
  Picture BLOB
);

CREATE TABLE WineSupplier (
  LineCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  SupplierName TEXT DEFAULT '',
  SupplierAddress TEXT DEFAULT '',
  SupplierPhone TEXT DEFAULT '',
  SupplierFax TEXT DEFAULT '',
  SupplierEmail TEXT DEFAULT '',
  SupplierInternet TEXT DEFAULT '',
  SupplierComments TEXT DEFAULT '',
  WineSearch1 TEXT DEFAULT '',
  WineSearch2 TEXT DEFAULT ''
);

CREATE TABLE WineBrand (
  BrandID INTEGER PRIMARY KEY AUTOINCREMENT,
  WineBrand TEXT DEFAULT '',
  Description TEXT DEFAULT ''
);

CREATE TABLE WineType (
  WineType TEXT DEFAULT ''
);

CREATE TABLE WineStock (
  LineCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  WineName TEXT DEFAULT '',
  WineType TEXT DEFAULT '',
  WineCountry TEXT DEFAULT '',
  PurchaseDate DATETIME,
  PurchaseWhere TEXT DEFAULT '',
  PurchasePrice REAL DEFAULT 0,
  PurchasePriceDim TEXT DEFAULT '',
  StockNumber INTEGER DEFAULT 0,
  StockLocation TEXT DEFAULT '',
  Note TEXT DEFAULT ''
);

CREATE TABLE WineTips (
  TipNo INTEGER PRIMARY KEY AUTOINCREMENT,
  Language TEXT DEFAULT '',
  CategoryNo INTEGER DEFAULT 0,
  CategoryText TEXT DEFAULT '',
  TipsName TEXT DEFAULT '',
  TipSource TEXT DEFAULT '',
  TipsText TEXT DEFAULT ''
);

CREATE TABLE WineTipsCategory (
  CategoryNo INTEGER PRIMARY KEY AUTOINCREMENT,
  Language TEXT DEFAULT '',
  CategoryText TEXT DEFAULT ''
);

INSERT INTO WineType (WineType) VALUES ('Red');
INSERT INTO WineType (WineType) VALUES ('White');
INSERT INTO WineType (WineType) VALUES ('Rose');
INSERT INTO WineType (WineType) VALUES ('Sparkling');
INSERT INTO WineType (WineType) VALUES ('Dessert');
INSERT INTO WineType (WineType) VALUES ('Fortified');

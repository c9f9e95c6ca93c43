-- Cigars.accdb: cigars, types, brands, groups, manufacturers, suppliers, ratings, tips (m_ConCigars).
CREATE TABLE Cigars (
  CigarCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  CigarLanguage TEXT DEFAULT '',
  CigarCountry TEXT DEFAULT '',
  CigarName TEXT DEFAULT '',
  CigarGroup TEXT DEFAULT '',
  CigarGroupID INTEGER DEFAULT 0,
  CigarBrand TEXT DEFAULT '',
  CigarBrandID INTEGER DEFAULT 0,
  CigarType TEXT DEFAULT '',
  CigarTypeID INTEGER DEFAULT 0,
  CigarRating TEXT DEFAULT '',
  CigarRingSize INTEGER DEFAULT 0,
  CigarRingSizeDim TEXT DEFAULT '',
  CigarSize TEXT DEFAULT '',
  CigarSizeDim TEXT DEFAULT '',
  CigarColor TEXT DEFAULT '',
  CigarFlavor TEXT DEFAULT '',
  CigarCrafted TEXT DEFAULT '',
  CigarStore TEXT DEFAULT '',
  CigarStoreID INTEGER DEFAULT 0,
  CigarStoreComments TEXT DEFAULT '',
  CigarPurchasePrice REAL DEFAULT 0,
  CigarPurchasePriceDim TEXT DEFAULT '',
  CigarsInStock INTEGER DEFAULT 0,
  CigarComments TEXT DEFAULT '',
  CigarHistory TEXT DEFAULT '',
  CigarHistoryAuthor TEXT DEFAULT '',
  CigarLastSmoked DATETIME,
  CigarDateInDatabase DATETIME,
  CigarLabelPicture BLOB
);

CREATE TABLE CigarType (
  RecordNo INTEGER PRIMARY KEY AUTOINCREMENT,
  CigarType TEXT DEFAULT '',
  CigarTypeNote TEXT DEFAULT ''
);

CREATE TABLE CigarBrand (
  RecordNo INTEGER PRIMARY KEY AUTOINCREMENT,
  CigarBrand TEXT DEFAULT '',
  CigarBrandNote TEXT DEFAULT ''
);

CREATE TABLE CigarGroup (
  RecordNo INTEGER PRIMARY KEY AUTOINCREMENT,
  CigarGroup TEXT DEFAULT '',
  CigarGroupNote TEXT DEFAULT ''
);

CREATE TABLE CigarManufactur (
  RecordNo INTEGER PRIMARY KEY AUTOINCREMENT,
  CigarManufactur TEXT DEFAULT '',
  CigarManufacturCountry TEXT DEFAULT '',
  CigarManufacturAddress TEXT DEFAULT '',
  CigarManufacturTelephone TEXT DEFAULT '',
  CigarManufacturFax TEXT DEFAULT '',
  CigarManufacturEmail TEXT DEFAULT '',
  CigarManufactuInternet TEXT DEFAULT '',
  CigarManufacturContact TEXT DEFAULT '',
  CigarManufacturHistory TEXT DEFAULT '',
  CigarManufacturPicture BLOB
);

CREATE TABLE CigarSupplier (
  LineCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  SupplierName TEXT DEFAULT '',
  SupplierAddress TEXT DEFAULT '',
  SupplierPhone TEXT DEFAULT '',
  SupplierFax TEXT DEFAULT '',
  SupplierEmail TEXT DEFAULT '',
  SupplierInternet TEXT DEFAULT '',
  SupplierComments TEXT DEFAULT ''
);

CREATE TABLE CigarRatings (
  RatingID INTEGER PRIMARY KEY AUTOINCREMENT,
  RatingNo TEXT DEFAULT '',
  RatingText TEXT DEFAULT ''
);

-- CategoryNo is text here: frmCigarTips.vb:109 compares it with "" before CLng.
CREATE TABLE CigarTips (
  RecordNo INTEGER PRIMARY KEY AUTOINCREMENT,
  Language TEXT DEFAULT '',
  CategoryNo TEXT DEFAULT '',
  CategoryText TEXT DEFAULT '',
  TipsName TEXT DEFAULT '',
  TipSource TEXT DEFAULT '',
  TipsText TEXT DEFAULT ''
);

CREATE TABLE CigarTipsCategory (
  RecordNumber INTEGER PRIMARY KEY AUTOINCREMENT,
  CategoryNo INTEGER DEFAULT 0,
  Language TEXT DEFAULT '',
  CategoryText TEXT DEFAULT '',
  CategoryDes TEXT DEFAULT ''
);

INSERT INTO CigarType (CigarType) VALUES ('Corona');
INSERT INTO CigarType (CigarType) VALUES ('Petit Corona');
INSERT INTO CigarType (CigarType) VALUES ('Robusto');
INSERT INTO CigarType (CigarType) VALUES ('Churchill');
INSERT INTO CigarType (CigarType) VALUES ('Panatela');
INSERT INTO CigarType (CigarType) VALUES ('Torpedo');

INSERT INTO CigarBrand (CigarBrand) VALUES ('Cohiba');
INSERT INTO CigarBrand (CigarBrand) VALUES ('Montecristo');
INSERT INTO CigarBrand (CigarBrand) VALUES ('Romeo y Julieta');
INSERT INTO CigarBrand (CigarBrand) VALUES ('Partagas');
INSERT INTO CigarBrand (CigarBrand) VALUES ('Davidoff');

INSERT INTO CigarGroup (CigarGroup) VALUES ('Hand-made');
INSERT INTO CigarGroup (CigarGroup) VALUES ('Machine-made');
INSERT INTO CigarGroup (CigarGroup) VALUES ('Cigarillos');

INSERT INTO CigarTipsCategory (CategoryNo, Language, CategoryText, CategoryDes) VALUES (1, 'English', 'Storing', 'Keeping cigars in a humidor');
INSERT INTO CigarTipsCategory (CategoryNo, Language, CategoryText, CategoryDes) VALUES (2, 'English', 'Cutting', 'Cutting the cap');
INSERT INTO CigarTipsCategory (CategoryNo, Language, CategoryText, CategoryDes) VALUES (3, 'English', 'Lighting', 'Lighting a cigar');
INSERT INTO CigarTipsCategory (CategoryNo, Language, CategoryText, CategoryDes) VALUES (4, 'English', 'Smoking', 'Smoking a cigar');

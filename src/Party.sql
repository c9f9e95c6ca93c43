-- Party.accdb: parties and their sections, all tables start empty (m_ConParty).
CREATE TABLE PartyHeading (
  PartyCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyName TEXT DEFAULT '',
  PartyDate DATETIME,
  PartyTime DATETIME,
  PartyAddress TEXT DEFAULT '',
  PartyNote TEXT DEFAULT '',
  PartyMenu TEXT DEFAULT '',
  PartyOrganizingOfficer TEXT DEFAULT '',
  PartyDressCode TEXT DEFAULT '',
  PartyAnswerBack DATETIME,
  PartyNoAdults INTEGER DEFAULT 0,
  PartyChildren INTEGER DEFAULT 0,
  PartyCatering BOOLEAN DEFAULT 0,
  PartyInvitationCancel BOOLEAN DEFAULT 0,
  PartyInvitationSend BOOLEAN DEFAULT 0,
  PartyHeadingSend BOOLEAN DEFAULT 0,
  PartyPicture BLOB,
  PartyPictureFormat TEXT DEFAULT ''
);

CREATE TABLE PartyCatering (
  PartyCounter INTEGER DEFAULT 0,
  SupplierFood TEXT DEFAULT '',
  FoodSupplied TEXT DEFAULT '',
  FoodValue REAL DEFAULT 0,
  FoodValueChild REAL DEFAULT 0,
  SupplierBeverage TEXT DEFAULT '',
  BeverageSupplied TEXT DEFAULT '',
  BeverageValue REAL DEFAULT 0,
  BeverageValueChild REAL DEFAULT 0,
  SupplierCutlery TEXT DEFAULT '',
  CutlerySupplied TEXT DEFAULT '',
  CutleryValue REAL DEFAULT 0,
  CutleryValueChild REAL DEFAULT 0,
  SupplierPlates TEXT DEFAULT '',
  PlatesSupplied TEXT DEFAULT '',
  PlatesValue REAL DEFAULT 0,
  PlatesValueChild REAL DEFAULT 0,
  SupplierMiscellaneous TEXT DEFAULT '',
  MiscellaneousSupplied TEXT DEFAULT '',
  MiscellaneousValue REAL DEFAULT 0,
  MiscellaneousValueChild REAL DEFAULT 0
);

CREATE TABLE PartyText (
  PartyCounter INTEGER DEFAULT 0,
  lblDear TEXT DEFAULT '',
  lblWeWouldLike TEXT DEFAULT '',
  lblAt TEXT DEFAULT '',
  lblPlace TEXT DEFAULT '',
  lblWhat TEXT DEFAULT '',
  lblRegards TEXT DEFAULT '',
  lblCancel1 TEXT DEFAULT '',
  lblCancel2 TEXT DEFAULT '',
  lblInvitLabel1 TEXT DEFAULT '',
  lblInvitLabel2 TEXT DEFAULT '',
  lblInvitLabel3 TEXT DEFAULT '',
  lblInvitLabel4 TEXT DEFAULT '',
  txtInvite TEXT DEFAULT '',
  InviteFont TEXT DEFAULT '',
  InviteFontSize INTEGER DEFAULT 0,
  NormalFont TEXT DEFAULT '',
  NormalFontSize INTEGER DEFAULT 0,
  txtDressCode TEXT DEFAULT '',
  txtRSPV TEXT DEFAULT '',
  txtThe TEXT DEFAULT '',
  txtAt TEXT DEFAULT ''
);

CREATE TABLE PartyParticipants (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  ParticipantFirstName TEXT DEFAULT '',
  ParticipantLastName TEXT DEFAULT '',
  ParticipantAddress1 TEXT DEFAULT '',
  ParticipantAddress2 TEXT DEFAULT '',
  ParticipantZip TEXT DEFAULT '',
  ParticipantTown TEXT DEFAULT '',
  ParticipantState TEXT DEFAULT '',
  ParticipantCountry TEXT DEFAULT '',
  ParticipantMail TEXT DEFAULT '',
  ParticipantPhone TEXT DEFAULT '',
  ParticipantAttention TEXT DEFAULT '',
  ParticipantMale BOOLEAN DEFAULT 0,
  ParticipantFemale BOOLEAN DEFAULT 0,
  ParticipantAdult BOOLEAN DEFAULT 0,
  ParticipantMinor BOOLEAN DEFAULT 0,
  ParticipantInvited BOOLEAN DEFAULT 0,
  ParticipantsInvitedPost BOOLEAN DEFAULT 0,
  ParticipantAccepted BOOLEAN DEFAULT 0
);

CREATE TABLE PartyToDo (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  ToName TEXT DEFAULT '',
  ToDoWhat TEXT DEFAULT '',
  DateToDo DATETIME,
  TimeToDo DATETIME,
  ToDoTransToOutlook BOOLEAN DEFAULT 0
);

CREATE TABLE PartyAttire (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  ClotheName TEXT DEFAULT '',
  ClotheSupplier TEXT DEFAULT '',
  ClotheSupplierMail TEXT DEFAULT '',
  ClotheSupplierPhone TEXT DEFAULT '',
  ClotheSupplierContact TEXT DEFAULT '',
  ClotheNote TEXT DEFAULT '',
  ClotheCost REAL DEFAULT 0,
  ClotheArrivalDate DATETIME,
  ClotheArrivalTime DATETIME
);

CREATE TABLE PartyBakery (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  BakeryName TEXT DEFAULT '',
  BakerySupplier TEXT DEFAULT '',
  BakeryNotes TEXT DEFAULT '',
  BakeryCost REAL DEFAULT 0,
  BakeryQuantity REAL DEFAULT 0,
  BakeryCostTot REAL DEFAULT 0,
  BakeryArrivalDate DATETIME,
  BakeryArrivalTime DATETIME
);

CREATE TABLE PartyEntertainment (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  EntertainmentPerformer TEXT DEFAULT '',
  EntertainmentOffice TEXT DEFAULT '',
  EntertainmentOfficeMail TEXT DEFAULT '',
  EntertainmentOfficePhone TEXT DEFAULT '',
  EntertainmentOfficeContact TEXT DEFAULT '',
  EntertainmentNote TEXT DEFAULT '',
  EntertainmentCost REAL DEFAULT 0,
  EntertainmentDuration REAL DEFAULT 0,
  EntertainmentDate DATETIME,
  EntertainmentFrom DATETIME
);

CREATE TABLE PartyDecorations (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  DecorationName TEXT DEFAULT '',
  DecorationSupplier TEXT DEFAULT '',
  DecorationSupplierMail TEXT DEFAULT '',
  DecorationSupplierPhone TEXT DEFAULT '',
  DecorationSupplierContact TEXT DEFAULT '',
  DecorationNote TEXT DEFAULT '',
  DecorationQuantity REAL DEFAULT 0,
  DecorationPrice REAL DEFAULT 0,
  DecorationSumPrice REAL DEFAULT 0,
  DecorationArrivalDate DATETIME,
  DecorationArrivalTime DATETIME
);

CREATE TABLE PartyLocation (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  LocationName TEXT DEFAULT '',
  LokationAddress TEXT DEFAULT '',
  LocationLessor TEXT DEFAULT '',
  LocationLessorMail TEXT DEFAULT '',
  LocationLessorPhone TEXT DEFAULT '',
  LocationLessorContact TEXT DEFAULT '',
  LocationNote TEXT DEFAULT '',
  LocationCost REAL DEFAULT 0,
  LokationRentDateFrom DATETIME,
  LocationRentDateTo DATETIME,
  LocationRentTimeFrom DATETIME,
  LocationRentTimeTo DATETIME
);

CREATE TABLE PartyAudioVisual (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  AudioVisualName TEXT DEFAULT '',
  AudioVisualSupplier TEXT DEFAULT '',
  AudioVisualSupplierMail TEXT DEFAULT '',
  AudioVisualSupplierPhone TEXT DEFAULT '',
  AudioVisualSupplierContact TEXT DEFAULT '',
  AudioVisualNote TEXT DEFAULT '',
  AudioVisualQuantity REAL DEFAULT 0,
  AudioVisualPrice REAL DEFAULT 0,
  AudioVisualSumPrice REAL DEFAULT 0,
  AudioVisualArrivalDate DATETIME,
  AudioVisualArrivalTime DATETIME
);

CREATE TABLE PartyLodging (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  LodgingName TEXT DEFAULT '',
  LodgingAddress TEXT DEFAULT '',
  LodgingMail TEXT DEFAULT '',
  LodgingPhone TEXT DEFAULT '',
  LodgingContact TEXT DEFAULT '',
  LodgingWho TEXT DEFAULT '',
  LodgingNote TEXT DEFAULT '',
  LodgingNumber INTEGER DEFAULT 0,
  LodgingNights INTEGER DEFAULT 0,
  LodgingAPrice REAL DEFAULT 0,
  LodgingSumPrice REAL DEFAULT 0,
  LodgingFromDate DATETIME,
  LodgingToDate DATETIME
);

CREATE TABLE PartySecurity (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  SecurityCompany TEXT DEFAULT '',
  SecurityAddress TEXT DEFAULT '',
  SecurityMail TEXT DEFAULT '',
  SecurityPhone TEXT DEFAULT '',
  SecurityContact TEXT DEFAULT '',
  SecurityNote TEXT DEFAULT '',
  SecurityCost REAL DEFAULT 0,
  SecurityFromDate DATETIME,
  SecurityToDate DATETIME,
  SecurityFromTime DATETIME,
  SecurityToTime DATETIME
);

CREATE TABLE PartyTransport (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  TransportName TEXT DEFAULT '',
  TransportWhom TEXT DEFAULT '',
  TransportFromTo TEXT DEFAULT '',
  TransportNote TEXT DEFAULT '',
  TransportCost REAL DEFAULT 0
);

CREATE TABLE PartyPhoto (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  PhotoName TEXT DEFAULT '',
  PhotoAddress TEXT DEFAULT '',
  PhotoMail TEXT DEFAULT '',
  PhotoPhone TEXT DEFAULT '',
  PhotoContact TEXT DEFAULT '',
  PhotoWhat TEXT DEFAULT '',
  PhotoNote TEXT DEFAULT '',
  PhotoPrice REAL DEFAULT 0
);

CREATE TABLE PartyGifts (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  GiftName TEXT DEFAULT '',
  GiftDescription TEXT DEFAULT '',
  GiftSupplier TEXT DEFAULT '',
  GiftMail TEXT DEFAULT '',
  GiftPhone TEXT DEFAULT '',
  GiftNotes TEXT DEFAULT '',
  GiftPrice REAL DEFAULT 0
);

CREATE TABLE PartyPromotional (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  PromotionalName TEXT DEFAULT '',
  PromotionalDescription TEXT DEFAULT '',
  PromotionalSupplier TEXT DEFAULT '',
  PromotionalMail TEXT DEFAULT '',
  PromotionalPhone TEXT DEFAULT '',
  PromotionalContact TEXT DEFAULT '',
  PromotionalPrice REAL DEFAULT 0,
  PromotionalFromDate DATETIME,
  PromotionalToDate DATETIME,
  PromotionalFromTime DATETIME,
  PromotionalToTime DATETIME
);

CREATE TABLE PartyCleaning (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  CleaningName TEXT DEFAULT '',
  CleaningDescription TEXT DEFAULT '',
  CleaningSupplier TEXT DEFAULT '',
  CleaningMail TEXT DEFAULT '',
  CleaningPhone TEXT DEFAULT '',
  CleaningContact TEXT DEFAULT '',
  CleaningNote TEXT DEFAULT '',
  CleaningPrice REAL DEFAULT 0,
  CleaningDate DATETIME
);

CREATE TABLE PartyExtra (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  ExtraName TEXT DEFAULT '',
  ExtraDescription TEXT DEFAULT '',
  ExtraSupplier TEXT DEFAULT '',
  ExtraMail TEXT DEFAULT '',
  ExtraPhone TEXT DEFAULT '',
  ExtraContact TEXT DEFAULT '',
  ExtraNote TEXT DEFAULT '',
  ExtraPrice REAL DEFAULT 0
);

CREATE TABLE PartyFood (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  FoodItem TEXT DEFAULT '',
  FoodNotes TEXT DEFAULT '',
  FoodItemQuantity REAL DEFAULT 0,
  FoodItemAPrice REAL DEFAULT 0,
  FoodItemSumPrice REAL DEFAULT 0
);

CREATE TABLE PartyBeverage (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  BeverageItem TEXT DEFAULT '',
  BeverageNotes TEXT DEFAULT '',
  BeverageQuantity REAL DEFAULT 0,
  BeverageItemAPrice REAL DEFAULT 0,
  BeverageItemSumPrice REAL DEFAULT 0
);

CREATE TABLE PartyDrinks (
  RecordID INTEGER PRIMARY KEY AUTOINCREMENT,
  PartyCounter INTEGER DEFAULT 0,
  DrinksItem TEXT DEFAULT '',
  DrinksNotes TEXT DEFAULT '',
  DrinksQuantity REAL DEFAULT 0,
  DrinksItemAPrice REAL DEFAULT 0,
  DrinksItemSumPrice REAL DEFAULT 0
);

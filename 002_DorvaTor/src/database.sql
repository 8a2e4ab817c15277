-- DorvaTor's database: schema and the rows the program needs to start and save.
-- The build turns this file into database.mdb (a SQLite file, under the name the code expects) and
-- writes dorvator.udl beside DorvaTor.exe; Culture copies both to the user's folder on first run.
-- The Jet replacement (stubs/JetSqlite) runs the program's Jet SQL on it.
-- Types: TEXT -> String, CURRENCY -> Decimal, DOUBLE -> Double, INTEGER -> Int64, DATETIME -> DateTime
-- (ISO text), YESNO -> Boolean (0/1; Jet's Yes/No is never Null: an explicit Null becomes 0).
-- IDs are GUID text made by the program; names compare without case (COLLATE NOCASE), as in Jet.
-- VERSION starts empty, so the first start brings the database up to date through DatabaseUpdate.

-- ---------------------------------------------------------------- settings / key-value tables
CREATE TABLE CULTURE (
  KeyName  TEXT(50)  COLLATE NOCASE PRIMARY KEY,
  KeyValue TEXT(255) COLLATE NOCASE
);
CREATE TABLE SCHEDULESETTINGS (
  KeyName  TEXT(50)  COLLATE NOCASE PRIMARY KEY,
  KeyValue TEXT(255) COLLATE NOCASE
);
CREATE TABLE ACCOUNTINGSETTINGS (
  KeyName  TEXT(50)  COLLATE NOCASE PRIMARY KEY,
  KeyValue TEXT(255) COLLATE NOCASE
);
CREATE TABLE VERSION (VersionNum TEXT(50));
CREATE TABLE COMMISSION_CONFIG (
  ID TEXT(50) PRIMARY KEY,
  IsTiered    YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  IsFixedRate YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  IsFlatFee   YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  Tier1Ceiling CURRENCY, Tier1Rate DOUBLE, Tier2Rate DOUBLE, FixedRate DOUBLE, FlatFee CURRENCY,
  CurrencyFlat TEXT(50), CurrencyTiered TEXT(50)
);
CREATE TABLE PROJECT (
  ID TEXT(50) PRIMARY KEY,
  ProjectName TEXT(255) COLLATE NOCASE, ProjectDescr TEXT, ProjectNotes TEXT,
  IsDefault YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

-- ---------------------------------------------------------------- lookup tables
CREATE TABLE COUNTRY (ID TEXT(50) PRIMARY KEY, Name TEXT(50) COLLATE NOCASE, Abbreviation TEXT(10) COLLATE NOCASE);
CREATE TABLE PROVINCE (ID TEXT(50) PRIMARY KEY, Name TEXT(50) COLLATE NOCASE, Abbreviation TEXT(10) COLLATE NOCASE, CountryID TEXT(50));
CREATE TABLE CUSTOMERTYPE (ID TEXT(50) PRIMARY KEY, TypeDescr TEXT(50) COLLATE NOCASE);
CREATE TABLE PAYFREQ (ID TEXT(50) PRIMARY KEY, PayFreqName TEXT(50) COLLATE NOCASE);
CREATE TABLE PROPERTYTYPE (ID TEXT(50) PRIMARY KEY, PropertyType TEXT(50) COLLATE NOCASE);
CREATE TABLE HOMESTYLE (ID TEXT(50) PRIMARY KEY, HomeStyle TEXT(50) COLLATE NOCASE);
CREATE TABLE HEATTYPE (ID TEXT(50) PRIMARY KEY, HeatType TEXT(50) COLLATE NOCASE);
CREATE TABLE AIRCONDTYPE (ID TEXT(50) PRIMARY KEY, AirCondType TEXT(50) COLLATE NOCASE);
CREATE TABLE BASEMENTTYPE (ID TEXT(50) PRIMARY KEY, BasementType TEXT(50) COLLATE NOCASE);
CREATE TABLE PARKINGTYPE (ID TEXT(50) PRIMARY KEY, ParkingType TEXT(50) COLLATE NOCASE);
CREATE TABLE LEGALRELATIONSHIP (ID TEXT(50) PRIMARY KEY, LegalRelationship TEXT(50) COLLATE NOCASE);
CREATE TABLE DOCTYPE (ID TEXT(50) PRIMARY KEY, DocType TEXT(50) COLLATE NOCASE);
CREATE TABLE TASKTYPE (ID TEXT(50) PRIMARY KEY, TypeName TEXT(50) COLLATE NOCASE);
CREATE TABLE REALREMINDTYPE (ID TEXT(50) PRIMARY KEY, Name TEXT(50) COLLATE NOCASE);
CREATE TABLE EXPENSEEFFORT (ID TEXT(50) PRIMARY KEY, Name TEXT(50) COLLATE NOCASE);
CREATE TABLE PRIORITY (ID TEXT(50) PRIMARY KEY, Priority TEXT(50) COLLATE NOCASE, SortOrdinal INTEGER);
CREATE TABLE SEVERITY (ID TEXT(50) PRIMARY KEY, Severity TEXT(50) COLLATE NOCASE, SortOrdinal INTEGER);
CREATE TABLE CLIENTGROUPS (ID TEXT(50) PRIMARY KEY, GroupName TEXT(50) COLLATE NOCASE);
CREATE TABLE ACCOUNTTYPE (ID TEXT(50) PRIMARY KEY, Type TEXT(50) COLLATE NOCASE);
CREATE TABLE EMAILTEMPLATE_TYPE (
  ID TEXT(50) PRIMARY KEY, TypeCode INTEGER, TemplateType TEXT(50) COLLATE NOCASE,
  IsReadOnly YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);
CREATE TABLE NEIGHBOURHOOD_LEVEL1 (ID TEXT(50) PRIMARY KEY, NeighbourhoodLevel1Name TEXT(255) COLLATE NOCASE, NeighbourhoodLevel1Descr TEXT(255) COLLATE NOCASE);
CREATE TABLE NEIGHBOURHOOD_LEVEL2 (ID TEXT(50) PRIMARY KEY, NeighbourhoodLevel2Name TEXT(255) COLLATE NOCASE, NeighbourhoodLevel2Descr TEXT(255) COLLATE NOCASE, Level1ID TEXT(50));

-- ---------------------------------------------------------------- clients
CREATE TABLE CUSTOMER (
  ID TEXT(50) PRIMARY KEY,
  FirstName TEXT(50) COLLATE NOCASE, LastName TEXT(50) COLLATE NOCASE, TypeID TEXT(50),
  Address1 TEXT(255) COLLATE NOCASE, Address2 TEXT(255) COLLATE NOCASE, City TEXT(50) COLLATE NOCASE,
  CountryID TEXT(50), ProvStateID TEXT(50), PostCode TEXT(50) COLLATE NOCASE, Telephone TEXT(50),
  DateOfBirth DATETIME, EmailAddress TEXT(255) COLLATE NOCASE, ClientNum TEXT(50) COLLATE NOCASE,
  PayFrequencyID TEXT(50), Salary CURRENCY, Cellular TEXT(50),
  CreateDate DATETIME, LastUpdatedUser TEXT(50), LastUpdatedDate DATETIME, CreateUser TEXT(50),
  TelephoneMask TEXT(50), CellularMask TEXT(50), PostCodeMask TEXT(50),
  UseCustomCommissionPurchase YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  HotProspect YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  ActiveFlag  YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  FaxNumber TEXT(50), FaxMask TEXT(50), EmployerCompany TEXT(255) COLLATE NOCASE,
  SharingStatus INTEGER NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  GroupID TEXT(255),            -- '|'-separated CLIENTGROUPS.ID list
  Notes TEXT                    -- only read, unqualified, by rptClientDetails.3.vb:176
);
CREATE TABLE CUSTOMER_BUYER (
  ID TEXT(50) PRIMARY KEY, CustomerID TEXT(50),
  PrimaryCity TEXT(50) COLLATE NOCASE, PrimaryProvStateID TEXT(50),
  SecondaryCity TEXT(50) COLLATE NOCASE, SecondaryProvStateID TEXT(50),
  Neighbourhood TEXT(255) COLLATE NOCASE, MLSAreas TEXT(255) COLLATE NOCASE, SchoolDistrict TEXT(255) COLLATE NOCASE,
  MinPrice CURRENCY, MaxPrice CURRENCY, PropertyTypeID TEXT(50), LotSize TEXT(50),
  BuyerNotes TEXT, SquareFeet DOUBLE, MinBedrooms DOUBLE, MinFullBathrooms DOUBLE, MinHalfBathrooms DOUBLE,
  ParkingTypeID TEXT(50), RentOrOwn TEXT(50), PlanningToBuy TEXT(50),
  PurchaseDate DATETIME, PurchasePrice CURRENCY,
  PreQualified YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  LoanOfficerName TEXT(255), CompanyName TEXT(255), CompanyAddress TEXT(255),
  BusinessTelephone TEXT(50), BusinessFax TEXT(50), EmailAddress TEXT(255), HomePurchaseNotes TEXT,
  IsPurchased YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  HomeStyleID TEXT(50),
  RealRemindPurchaseDate YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  OverrideStandardFees   YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);
CREATE TABLE CUSTOMER_HOME (            -- a "listing"
  ID TEXT(50) PRIMARY KEY, CustomerID TEXT(50), RegionID TEXT(50), NeighbourhoodID TEXT(50), HomeStyleID TEXT(50),
  YearBuilt TEXT(50), SquareFootage DOUBLE, NumBedrooms DOUBLE, NumFullBath DOUBLE, NumHalfBath DOUBLE,
  HeatTypeID TEXT(50), ACTypeID TEXT(50), BasementTypeID TEXT(50), ParkingTypeID TEXT(50),
  Condition TEXT(50), PrimaryResidence YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  LegalRelationshipID TEXT(50), PlanningToSell TEXT(50), MovingTo TEXT(255),
  CurrentlyListed YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  HomeListingDate DATETIME, HomeSaleDate DATETIME, HomeSalePrice CURRENCY, LotSize TEXT(50),
  PropertyTypeID TEXT(50), MLSNumbers TEXT(255) COLLATE NOCASE, HomeSaleNotes TEXT,
  CurrentlySold YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  IsDoubleEnded YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  DoubleEndedClientID TEXT(50), ListingPrice CURRENCY,
  RealRemindListingDate    YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  RealRemindSaleDate       YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  RealRemindPossessionDate YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  PossessionDate DATETIME, ListingExpiryDate DATETIME,
  UseCustomCommission YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  Address TEXT(255) COLLATE NOCASE, ProvStateID TEXT(50), City TEXT(50) COLLATE NOCASE,
  PostCode TEXT(50) COLLATE NOCASE, PostCodeMask TEXT(50),
  NextOpenHouseTaskID TEXT(50), NextShowingTaskID TEXT(50), CountryID TEXT(50),
  OverrideStandardFees YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  NumFireplaces TEXT(50), Pool TEXT(50)  -- only read, unqualified, by rptClientDetails.3.vb:116/120
);
CREATE TABLE CUSTOMFIELDS (
  ID TEXT(50) PRIMARY KEY, ClientID TEXT(50),
  Text1 TEXT(255), Text2 TEXT(255), Text3 TEXT(255), Text4 TEXT(255), Text5 TEXT(255),
  Date1 DATETIME, Date2 DATETIME, Date3 DATETIME
);
CREATE TABLE CLIENTCOMMENTS (ID TEXT(50) PRIMARY KEY, CommentDate DATETIME, Comment TEXT, ClientID TEXT(50));
CREATE TABLE CLIENTHISTORY (ID TEXT(50) PRIMARY KEY, ChildRecID TEXT(50), DateEntered DATETIME, Description TEXT, Action TEXT(255));
CREATE TABLE OTHERCONTACTHISTORY (ID TEXT(50) PRIMARY KEY, ChildRecID TEXT(50), DateEntered DATETIME, Description TEXT, Action TEXT(255));
CREATE TABLE CONTACTS (
  ID TEXT(50) PRIMARY KEY, ContactName TEXT(255) COLLATE NOCASE, BusinessName TEXT(255) COLLATE NOCASE,
  Address TEXT(255), City TEXT(50), ProvState TEXT(50), Country TEXT(50), PostCode TEXT(50),
  Telephone TEXT(50), FaxNumber TEXT(50), SecondName TEXT(255), EmailAddress TEXT(255), WebsiteURL TEXT(255),
  Notes TEXT, PostCodeMask TEXT(50), TelephoneMask TEXT(50), CellularMask TEXT(50), FaxMask TEXT(50), Cellular TEXT(50)
);
CREATE TABLE DOCLINK (ID TEXT(50) PRIMARY KEY, FilePath TEXT(255), FileName TEXT(255), Description TEXT(255), DocTypeID TEXT(50), ClientID TEXT(50));
CREATE TABLE WEBLEADS (
  ID TEXT(50) PRIMARY KEY, FirstName TEXT(50), LastName TEXT(50), Address TEXT(50), City TEXT(50), CountryID TEXT(50),
  ProvStateID TEXT(50), PostCode TEXT(50), Telephone TEXT(50), EmailAddress TEXT(255), Notes TEXT, Community TEXT(50),
  DesiredListPrice CURRENCY, Bedrooms TEXT(50), MinPrice CURRENCY, MaxPrice CURRENCY, HomeType TEXT(50), HomeStyle TEXT(50),
  IsBuyerLead YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0, IsSellerLead YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

-- ---------------------------------------------------------------- commissions, fees, photos
CREATE TABLE CLIENT_COMMISSION (
  ID TEXT(50) PRIMARY KEY, ClientID TEXT(50),
  IsTiered YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0, IsFixedRate YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  IsFlatFee YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  Tier1Ceiling CURRENCY, Tier1Rate DOUBLE, Tier2Rate DOUBLE, FixedRate DOUBLE, FlatFee CURRENCY,
  CurrencyFlat TEXT(50), CurrencyTiered TEXT(50)
);
CREATE TABLE CLIENT_COMMISSIONPURCHASE (
  ID TEXT(50) PRIMARY KEY, ClientID TEXT(50),
  IsTiered YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0, IsFixedRate YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  IsFlatFee YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  Tier1Ceiling CURRENCY, Tier1Rate DOUBLE, Tier2Rate DOUBLE, FixedRate DOUBLE, FlatFee CURRENCY,
  CurrencyFlat TEXT(50), CurrencyTiered TEXT(50)
);
CREATE TABLE LISTING_COMMISSION (
  ID TEXT(50) PRIMARY KEY, ListingID TEXT(50),
  IsTiered YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0, IsFixedRate YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  IsFlatFee YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  Tier1Ceiling CURRENCY, Tier1Rate DOUBLE, Tier2Rate DOUBLE, FixedRate DOUBLE, FlatFee CURRENCY,
  CurrencyFlat TEXT(50), CurrencyTiered TEXT(50)
);
CREATE TABLE STANDARDFEES (
  ID TEXT(50) PRIMARY KEY, FeeName TEXT(50), Description TEXT(255), AccountID TEXT(50), SubAccountID TEXT(50), Amount DOUBLE,
  IsPercentage YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0, CreateExpenseEntry YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);
CREATE TABLE PURCHASEFEES (
  ID TEXT(50) PRIMARY KEY, ClientID TEXT(50) REFERENCES CUSTOMER (ID) ON UPDATE CASCADE ON DELETE CASCADE,
  FeeName TEXT(50), Description TEXT(255), AccountID TEXT(50), SubAccountID TEXT(50), Amount DOUBLE,
  IsPercentage YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0, CreateExpenseEntry YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);
CREATE TABLE LISTINGFEES (
  ID TEXT(50) PRIMARY KEY, ListingID TEXT(50) REFERENCES CUSTOMER_HOME (ID) ON UPDATE CASCADE ON DELETE CASCADE,
  FeeName TEXT(50), Description TEXT(255), AccountID TEXT(50), SubAccountID TEXT(50), Amount DOUBLE,
  IsPercentage YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0, CreateExpenseEntry YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);
CREATE TABLE CLIENT_HOMEPHOTOS (ID TEXT(50) PRIMARY KEY, ClientID TEXT(50), ImageFilePath TEXT(255));
CREATE TABLE LISTING_HOMEPHOTOS (ID TEXT(50) PRIMARY KEY, ListingID TEXT(50), ImageFilePath TEXT(255));

-- ---------------------------------------------------------------- accounting
CREATE TABLE ACCOUNTINGPERIOD (
  ID TEXT(50) PRIMARY KEY, PeriodName TEXT(50) COLLATE NOCASE, PeriodDescr TEXT(255),
  StartDate DATETIME, EndDate DATETIME, IsActive YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);
CREATE TABLE ACCOUNTLEVEL1 (ID TEXT(50) PRIMARY KEY, AccountName TEXT(50) COLLATE NOCASE, AccountTypeID TEXT(50), Description TEXT(255), GLCode TEXT(50));
CREATE TABLE ACCOUNTLEVEL2 (ID TEXT(50) PRIMARY KEY, AccountName TEXT(50) COLLATE NOCASE, Description TEXT(255), GLCode TEXT(50), ParentAccountID TEXT(50));
CREATE TABLE ACCOUNTINGENTRY_INCOME (
  ID TEXT(50) PRIMARY KEY, AccountingPeriodID TEXT(50), EntryDate DATETIME, CheckNum TEXT(50), Description TEXT(255),
  AccountID TEXT(50), EntryMemo TEXT, Amount CURRENCY, SubAccountID TEXT(50), ClientID TEXT(50),
  GST CURRENCY, ProvStateTax CURRENCY, ListingID TEXT(50)
);
CREATE TABLE ACCOUNTINGENTRY_EXPENSE (
  ID TEXT(50) PRIMARY KEY, AccountingPeriodID TEXT(50), EntryDate DATETIME, CheckNum TEXT(50), Description TEXT(255),
  AccountID TEXT(50), EntryMemo TEXT, Amount CURRENCY, SubAccountID TEXT(50), ClientID TEXT(50),
  ExpenseEffortID TEXT(50), GST CURRENCY, ProvStateTax CURRENCY, ListingID TEXT(50)
);

-- ---------------------------------------------------------------- tasks, reminders, schedule
CREATE TABLE TASK (            -- Task class is NOT in src/; column names after position 7 are inferred
  ID TEXT(50) PRIMARY KEY, Name TEXT(255) COLLATE NOCASE, ClientID TEXT(50), Description TEXT, TypeID TEXT(50),
  DueDate DATETIME, PriorityID TEXT(50), SeverityID TEXT(50),
  CreateDate DATETIME, CreateUser TEXT(50), LastUpdatedDate DATETIME, LastUpdatedUser TEXT(50),
  Complete YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  IsAutoCreated YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  MasterTaskID TEXT(50)
);
CREATE TABLE MASTERCLIENTTASKS (
  ID TEXT(50) PRIMARY KEY, Name TEXT(255) COLLATE NOCASE, RealRemindTypeID TEXT(50), TypeID TEXT(50), Description TEXT,
  PriorityID TEXT(50), SeverityID TEXT(50),
  IncludeReminder YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0, IncludeScheduleItem YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);
CREATE TABLE REMINDER (
  ID TEXT(50) PRIMARY KEY, Title TEXT(255), Description TEXT, ClientID TEXT(50), DisplayDate DATETIME,
  PlaySound YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0, Displayed YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  IsAutoCreated YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0, MasterTaskID TEXT(50), TaskID TEXT(50)
);
CREATE TABLE SCHEDULE (
  ID TEXT(50) PRIMARY KEY, Descr TEXT(255), WorkDayStartTime DATETIME, WorkDayEndTime DATETIME, EmployeeID TEXT(50),
  ScheduleDataXML TEXT, IsDefault YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  IsEmployeeBased YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);
CREATE TABLE TIMELINE (ID TEXT(50) PRIMARY KEY, TimeLineDataXML TEXT);
-- queried against the MAIN database by frmSchedule.vb:29 (project files (.ctrk) also have it, plus CLIENTS_ON_PROJECT)
CREATE TABLE EMPLOYEES_ON_PROJECT (ID TEXT(50) PRIMARY KEY, FullName TEXT(255) COLLATE NOCASE);

-- ---------------------------------------------------------------- marketing
CREATE TABLE EMAILTEMPLATES (
  ID TEXT(50) PRIMARY KEY, TemplateName TEXT(255) COLLATE NOCASE, TemplateDescr TEXT(255), TemplateTypeID TEXT(50),
  DocumentHTML TEXT, UseHTML YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0, StyleID TEXT(50), Subject TEXT(255)
);
CREATE TABLE NEWSLETTERS (
  ID TEXT(50) PRIMARY KEY, TemplateName TEXT(255) COLLATE NOCASE, TemplateDescr TEXT(255),
  DocumentHTML TEXT, UseHTML YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0, StyleID TEXT(50), Subject TEXT(255)
);
CREATE TABLE MAILINGLIST (ID TEXT(50) PRIMARY KEY, Name TEXT(50) COLLATE NOCASE, Description TEXT(255));
CREATE TABLE MAILINGLISTITEM (ID TEXT(50) PRIMARY KEY, MailingListID TEXT(50), EmailAddress TEXT(255));
CREATE TABLE MailingLabel (
  ID TEXT(50) PRIMARY KEY, ProductCategory TEXT(255), ProductNumber TEXT(255), ProductType TEXT(255), Description TEXT(255),
  PageWidth DOUBLE, PageHeight DOUBLE, PageSideMargin DOUBLE, PageTopMargin DOUBLE, Width DOUBLE, Height DOUBLE,
  NumberAcross DOUBLE, NumberDown DOUBLE, VerticalPitch DOUBLE, HorizontalPitch DOUBLE, LabelText TEXT
);

-- ================================================================ rows the code needs
-- CULTURE: one row per key read by Culture.LoadCultureObject (Culture.vb:963-1165); SaveSettingToDatabase only UPDATEs.
-- NULL = 'not set' (row skipped on load). Never store '' in a key converted with CBool/[Enum].Parse (MailSendMethod): that aborts start-up (error 911 + End).
-- Defaults below are the Culture.vb field initialisers (lines 127-148); KeyName matching is case-sensitive (Select Case, Option Compare Binary).
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('SuppressSaveWarnings', 'False');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('SuppressStartPage', 'False');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('EmailSubjectDefault', 'Your Real Estate Property');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('EmailFromAddressDefault', 'Real Estate Agent <typeyour@addresshere.com>');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('EmailNameDefault', 'Your Name');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('SMTPOutServer', 'mail.yourisp.com');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('SMTPPort', '25');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('TelephoneMask', '(999) 000-0000');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('PostCodeMask', 'L0L 0L0');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('MailSendMethod', NULL);
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('CommissionCalcsIncludeTaxes', 'True');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('CommissionCalcsIncludeExpenses', 'True');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('CommissionCalcsIncludeStdFees', 'True');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('CommissionCalcsIncludeGST', 'True');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('CommissionCalcsIncludeStateProvTax', 'False');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('CommissionGSTRate', '6');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('CommissionStateProvTaxRate', '7');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('CommissionTaxRateDefault', '18');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('DefaultAirConditioning', '0');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('DefaultBasementType', '0');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('DefaultClientType', '1');       -- Prospect (a position in the list's ORDER BY)
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('DefaultHeatingType', '0');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('DefaultHomeStyle', '0');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('DefaultLegalRelationship', '0');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('DefaultParkingType', '0');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('DefaultPayFrequency', '1');     -- Monthly
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('DefaultPropertyCondition', '0');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('DefaultPropertyType', '1');     -- Detached
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('DefaultProvince', '0');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('DefaultCity', NULL);
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('DefaultCountry', '0');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('UserProvince', '0');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('UserProvinceAsText', NULL);
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('UserCountry', '0');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('UserCountryAsText', NULL);
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('UserAddress', NULL);
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('UserCellular', NULL);
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('UserCity', NULL);
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('UserEmail', NULL);
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('UserFax', NULL);
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('UserName', NULL);
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('UserPostCode', NULL);
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('UserTelephone', NULL);
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('ApplicationLoginUsername', NULL);
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('ApplicationLoginPassword', NULL);
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('ApplicationLoginRememberPassword', 'True');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('Text1', '');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('Text2', '');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('Text3', '');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('Text4', '');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('Text5', '');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('Date1', '');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('Date2', '');
INSERT INTO CULTURE (KeyName, KeyValue) VALUES ('Date3', '');
INSERT INTO SCHEDULESETTINGS (KeyName, KeyValue) VALUES ('ScheduleWorkDayStartTime','08:00:00'), ('ScheduleWorkDayEndTime','17:00:00'), ('ScheduleDefaultView','0'); -- view = CInt of Janus ScheduleView, value 0 assumed
INSERT INTO ACCOUNTINGSETTINGS (KeyName, KeyValue) VALUES ('IncomeGSTRate','0'), ('IncomeProvStateTaxRate','0'), ('ExpenseGSTRate','0'), ('ExpenseProvStateTaxRate','0');
INSERT INTO COMMISSION_CONFIG VALUES ('d59bc5fd-34fb-4678-a346-75893835181d', 1, 0, 0, 0, 0, 0, 0, 0, '0', '0'); -- exactly one row, no NULLs (Culture.vb:1263-1272 has no null checks; CurrencyFlat/Tiered are combo indexes, CommissionRates.vb:84-85)
INSERT INTO PROJECT (ID, ProjectName, ProjectDescr, ProjectNotes, IsDefault) VALUES ('dd5ba2fc-f794-4913-b5fb-4718388f6d59', '', '', '', 1);
-- names matched literally by RealRemind.vb:63-99, 362-371
INSERT INTO REALREMINDTYPE (ID, Name) VALUES ('a6394ca3-f89a-4de9-82dd-dcdf8e0d8926', 'Listing Date');
INSERT INTO REALREMINDTYPE (ID, Name) VALUES ('506c8287-813f-4eea-b3bd-d425dccb1d6c', 'Possession Date');
INSERT INTO REALREMINDTYPE (ID, Name) VALUES ('7a19a942-3d6a-4460-9ac4-9eb990c039c7', 'Date of Sale');
INSERT INTO REALREMINDTYPE (ID, Name) VALUES ('8c377b52-3e91-4ab8-a710-6987e2686e5d', 'Date of Purchase');
-- names matched literally by AppointmentForm.vb:295-309, rptTaskList.vb:133-139, HistoryItem.vb:257-292, Severity.URL.SharedCalendar.SharedClient.vb:273-307
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('ec52800b-cf13-4719-a65d-38d597b3b434', 'Appointment');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('a42e2bdd-aa93-4579-bb4e-b43459cceea3', 'Call To');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('8a03078d-d4ad-4d32-bfed-4ace84a0e247', 'Call From');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('b707a0ba-c6e0-4e97-ab8b-f31315789c5b', 'Visit');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('c9408d66-7a6c-4bc5-bc84-e8e826512f0a', 'Meet');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('3ec7d045-dcbb-41e7-a62d-336501c6f8cd', 'Administrative');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('c5be03ce-f8e2-4c43-8ce0-49a8f5cc9fff', 'Personal');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('a358ded7-8af9-4f1b-a919-8991c381cc32', 'Email To');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('714fcf78-36c2-4389-af92-262c31ba95ee', 'Email From');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('3b29cd71-c748-4624-89f6-f1fda572cdd0', 'Property Viewing');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('3b2183c8-b2a3-4922-afc0-ec9c84e7fdad', 'Open House');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('5e41882f-3ca6-414a-9a05-8c426bbfb702', 'Other');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('9be285e1-063b-45e8-8566-7d318b212483', 'Paperwork To');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('482327cf-792d-4bb8-ac3e-caa086fd7701', 'Paperwork From');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('00a605dd-234e-46f4-843e-196279d9c9ab', 'Letter To');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('6e4d44aa-a380-4948-aedb-1780bebc0a2f', 'Letter From');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('18087c53-2815-455a-a2ee-27d580c6edfe', 'Fax To');
INSERT INTO TASKTYPE (ID, TypeName) VALUES ('c074d5d5-c5ea-4415-84df-c0a4f1532d4e', 'Fax From');
-- names matched literally by Client.vb:82-86, Client_HomeInfo.vb:192-196 via LedgerEntry.vb:137
INSERT INTO EXPENSEEFFORT (ID, Name) VALUES ('2e62c3e9-7ec0-49d0-9474-7138e1cdbcd4', 'Sale');
INSERT INTO EXPENSEEFFORT (ID, Name) VALUES ('c2037a72-63d1-4276-9e4f-8d6ca7a65f9b', 'Purchase');
INSERT INTO EXPENSEEFFORT (ID, Name) VALUES ('c4e4db29-abbd-4c13-93be-23bb328a15da', 'Listing');
-- One row in each lookup that the editors take an ID from (their values are not fixed by the code),
-- and the values the program's texts name: client types of the e-mail template types (Buyer, Seller),
-- the mortgage calculator's payment frequencies, the Condo Property Schedule's condo.
INSERT INTO COUNTRY (ID, Name, Abbreviation) VALUES ('3c3f4f7e-1d9b-4f0e-9a51-2f6a8d0c7b11', 'Canada', 'CA');
INSERT INTO PROVINCE (ID, Name, Abbreviation, CountryID) VALUES ('6b0e1f52-88a4-4d3e-b0c2-91d7e5a4c3f2', 'Ontario', 'ON', '3c3f4f7e-1d9b-4f0e-9a51-2f6a8d0c7b11');
INSERT INTO CUSTOMERTYPE (ID, TypeDescr) VALUES ('0f8c2a6e-5b1d-4c7a-9e3f-4a2b6c8d0e11', 'Prospect'),
  ('c3f6c7a6-7ac5-49a3-8b34-1818413e4e8f', 'Buyer'), ('394f2b0a-b856-4ea6-a55a-3843854dace7', 'Seller');
INSERT INTO PAYFREQ (ID, PayFreqName) VALUES ('1a9d3b7f-6c2e-4d8b-8f40-5b3c7d9e1f22', 'Monthly'),
  ('2d9c0609-a7a6-4488-8e11-7f8954b9f4fd', 'Semi-monthly'), ('b7ef97fd-eeba-46f6-a63e-65e70c4a4eb9', 'Bi-weekly'), ('de20dfd9-e235-46a9-aef4-482f2877a037', 'Weekly');
INSERT INTO PROPERTYTYPE (ID, PropertyType) VALUES ('2b0e4c80-7d3f-4e9c-9051-6c4d8e0f2a33', 'Detached'),
  ('95007048-178b-486b-8a77-4e0556630870', 'Condo');
INSERT INTO HOMESTYLE (ID, HomeStyle) VALUES ('3c1f5d91-8e40-4fad-a162-7d5e9f1a3b44', 'Bungalow');
INSERT INTO HEATTYPE (ID, HeatType) VALUES ('4d206ea2-9f51-40be-b273-8e6f0a2b4c55', 'Forced Air');
INSERT INTO AIRCONDTYPE (ID, AirCondType) VALUES ('5e317fb3-a062-41cf-8384-9f701b3c5d66', 'Central');
INSERT INTO BASEMENTTYPE (ID, BasementType) VALUES ('6f4280c4-b173-42d0-9495-a0812c4d6e77', 'Finished');
INSERT INTO PARKINGTYPE (ID, ParkingType) VALUES ('705391d5-c284-43e1-a5a6-b1923d5e7f88', 'Garage');
INSERT INTO LEGALRELATIONSHIP (ID, LegalRelationship) VALUES ('8164a2e6-d395-44f2-b6b7-c2a34e6f8099', 'Sole Owner');
INSERT INTO DOCTYPE (ID, DocType) VALUES ('9275b3f7-e4a6-4503-87c8-d3b45f7091aa', 'Contract');
INSERT INTO PRIORITY (ID, Priority, SortOrdinal) VALUES ('a386c408-f5b7-4614-98d9-e4c6608102bb', 'Normal', 1);
INSERT INTO SEVERITY (ID, Severity, SortOrdinal) VALUES ('b497d519-06c8-4725-a9ea-f5d7719213cc', 'Normal', 1);
INSERT INTO ACCOUNTTYPE (ID, Type) VALUES ('c5a8e62a-17d9-4836-bafb-06e882a324dd', 'Income'), ('d6b9f73b-28ea-4947-8b0c-17f993b435ee', 'Expense');
-- TypeCode is the EmailTemplateType value (FormsContracts.vb).
INSERT INTO EMAILTEMPLATE_TYPE (ID, TypeCode, TemplateType, IsReadOnly) VALUES
  ('e7ca084c-39fb-4a58-9c1d-28a0a4c546ff', 0, 'User Defined', 0), ('f8db195d-4a0c-4b69-8d2e-39b1b5d65700', 1, 'Prospect', 0),
  ('09ec2a6e-5b1d-4c7a-9e3f-4ac2c6e76811', 2, 'Buyer', 0), ('1afd3b7f-6c2e-4d8b-8f40-5bd3d7f87922', 3, 'Seller', 0);

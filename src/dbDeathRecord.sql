-- Schema and seed rows of dbDeathRecord.mdb, in their plainest working form. The build makes the
-- database beside the exe from this file with sqlite3 when none is there.

-- DeathCode is not unique here: a data transfer adds a district's records before it deletes the
-- ones they replace; the program keeps the codes unique itself.
CREATE TABLE tblDeath (
  DeathCode TEXT,
  SerialCode TEXT DEFAULT '',
  University TEXT DEFAULT '',
  UniversityCode TEXT DEFAULT '',
  HealthNetwork TEXT DEFAULT '',
  HealthNetworkCode TEXT DEFAULT '',
  RecordDate TEXT DEFAULT '',
  HaveIdentity TEXT DEFAULT '',
  HaveIdentityCode TEXT DEFAULT '',
  DeathType TEXT DEFAULT '',
  DeathTypeCode TEXT DEFAULT '',
  FirstName TEXT DEFAULT '',
  LastName TEXT DEFAULT '',
  FatherName TEXT DEFAULT '',
  FatherFamily TEXT DEFAULT '',
  MotherName TEXT DEFAULT '',
  MotherFamily TEXT DEFAULT '',
  Gender TEXT DEFAULT '',
  GenderCode TEXT DEFAULT '',
  Nationality TEXT DEFAULT '',
  NationalityCode TEXT DEFAULT '',
  IdentityCode TEXT DEFAULT '',
  NationalCode TEXT DEFAULT '',
  ProvinceIdentity TEXT DEFAULT '',
  ProvinceIdentityCode TEXT DEFAULT '',
  CityIdentity TEXT DEFAULT '',
  CityIdentityCode TEXT DEFAULT '',
  BirthDate TEXT DEFAULT '',
  BirthDateAcuracy TEXT DEFAULT '',
  DeathDate TEXT DEFAULT '',
  AgeInDate TEXT DEFAULT '',
  AgeInDay DOUBLE DEFAULT 0,
  ProvinceLive TEXT DEFAULT '',
  ProvinceLiveCode TEXT DEFAULT '',
  CityLive TEXT DEFAULT '',
  CityLiveCode TEXT DEFAULT '',
  DistrictLive TEXT DEFAULT '',
  DistrictLiveCode TEXT DEFAULT '',
  TownLive TEXT DEFAULT '',
  TownLiveCode TEXT DEFAULT '',
  RuralAreaLive TEXT DEFAULT '',
  RuralAreaLiveCode TEXT DEFAULT '',
  VillageLive TEXT DEFAULT '',
  VillageLiveCode TEXT DEFAULT '',
  LivingType TEXT DEFAULT '',
  LivingTypeCode TEXT DEFAULT '',
  PostalCode TEXT DEFAULT '',
  HomeTel TEXT DEFAULT '',
  ProvinceDeath TEXT DEFAULT '',
  ProvinceDeathCode TEXT DEFAULT '',
  CityDeath TEXT DEFAULT '',
  CityDeathCode TEXT DEFAULT '',
  DeathPlaceType TEXT DEFAULT '',
  DeathPlaceTypeCode TEXT DEFAULT '',
  DeathCauseCode1 INTEGER DEFAULT 0,
  DeathCauseCode2 INTEGER DEFAULT 0,
  DeathCauseCode3 INTEGER DEFAULT 0,
  DeathCauseCodeM1 INTEGER DEFAULT 0,
  DeathCauseCodeM2 INTEGER DEFAULT 0,
  DeathCauseDesc TEXT DEFAULT '',
  RegistererName TEXT DEFAULT '',
  RegistererFamily TEXT DEFAULT '',
  InstituteName TEXT DEFAULT '',
  DiagnoseSource TEXT DEFAULT '',
  DiagnoseSourceCode TEXT DEFAULT '',
  RegistererType TEXT DEFAULT '',
  RegistererTypeCode TEXT DEFAULT '',
  RegistererCode DOUBLE DEFAULT 0,
  RegisterDate TEXT DEFAULT '',
  BurialAttesterName TEXT DEFAULT '',
  BurialAttesterFamily TEXT DEFAULT '',
  BurialAttesterCode DOUBLE DEFAULT 0,
  ChangeFlag TEXT DEFAULT '0',
  Control INTEGER DEFAULT 0,
  CompositionUID TEXT DEFAULT '0',
  Province TEXT DEFAULT '',
  City TEXT DEFAULT '',
  Hospital TEXT DEFAULT '',
  HospitalCode TEXT DEFAULT '',
  DeathYear TEXT DEFAULT '',
  DeathCauseCode TEXT DEFAULT '',
  DeathCauseICD TEXT DEFAULT ''
);
CREATE TABLE tblComboItems (ComboNameCode INTEGER, ComboItemCode INTEGER, ComboItem TEXT DEFAULT '');
CREATE TABLE tblDeathGroup (ItemCode INTEGER PRIMARY KEY, ParentCode INTEGER DEFAULT 0, IsGroup INTEGER DEFAULT 0,
  UnitLevel INTEGER DEFAULT 0, ItemCaption TEXT DEFAULT '', IsGarbage INTEGER DEFAULT 0, ICD_Code TEXT DEFAULT '',
  DieReasonEngDesc TEXT DEFAULT '');
CREATE TABLE tblDeathCondition (DieReasonSpecialId INTEGER, DeathCode INTEGER, GenderId INTEGER DEFAULT 0,
  MinAge DOUBLE DEFAULT 0, MinUnit TEXT DEFAULT '', MaxAge DOUBLE DEFAULT 0, MaxUnit TEXT DEFAULT '', PerhapsType INTEGER DEFAULT 0);
CREATE TABLE tblHealthNetwork (University TEXT, UniversityCode INTEGER, HealthNetwork TEXT, HealthNetworkCode INTEGER, Province TEXT);
CREATE TABLE tblHospital (HealthNetwork TEXT, Hospital TEXT, HospitalCode INTEGER);
CREATE TABLE tblRegion (University TEXT DEFAULT '', HealthNetwork TEXT DEFAULT '', Hospital TEXT DEFAULT '');
CREATE TABLE tblAreaProvince (Code TEXT, Province TEXT, City TEXT);
CREATE TABLE tblAreaCity (Code TEXT, City TEXT, Province TEXT);
CREATE TABLE tblAreaDistrict (Code TEXT, District TEXT, City TEXT);
CREATE TABLE tblAreaTown (Code TEXT, Town TEXT, City TEXT, District TEXT);
CREATE TABLE tblAreaRural (Code TEXT, RuralArea TEXT, City TEXT, District TEXT);
CREATE TABLE tblAreaVillage (Code TEXT, Village TEXT, RuralArea TEXT);

INSERT INTO tblComboItems VALUES
  (1, 1, 'مرد'), (1, 2, 'زن'), (1, 3, 'نامشخص'),
  (3, 1, 'ايراني'), (3, 2, 'غير ايراني'),
  (4, 1, 'شهري'), (4, 2, 'روستايي'), (4, 3, 'عشايري'), (4, 4, 'حاشيه شهر'), (4, 5, 'ساير'), (4, 6, 'نامشخص'), (4, 7, 'بدون نشاني'),
  (5, 0, 'بالاي يك هفته'), (5, 1, 'زير يك هفته'), (5, 2, 'مرده زايي'), (5, 3, 'زن باردار'),
  (6, 1, 'بيمارستان'), (6, 2, 'منزل'), (6, 3, 'ساير'),
  (7, 1, 'پزشك معالج'), (7, 2, 'پزشكي قانوني'), (7, 3, 'ساير'),
  (8, 1, 'پزشك'), (8, 2, 'پزشك متخصص'), (8, 3, 'ماما'), (8, 4, 'رابط بهداشت'), (8, 5, 'ساير كارشناسان شبكه'), (8, 6, 'دانشجو يا انترن'), (8, 7, 'بهورز'),
  (9, 1, 'داراي شناسنامه'), (9, 2, 'فاقد شناسنامه'), (9, 3, '<مجهول الهويه>');

-- ItemCode 0 is "no cause": every record joins its unused cause slots to it. Group 8 holds the
-- maternal causes.
INSERT INTO tblDeathGroup VALUES
  (0, -1, 0, 0, '', 0, '', ''),
  (1, 0, 1, 1, 'بيماريهاي عفوني', 0, 'A00-B99', 'Infectious diseases'),
  (2, 0, 1, 2, 'بيماريهاي قلبي و عروقي', 0, 'I00-I99', 'Circulatory diseases'),
  (3, 0, 1, 3, 'سرطانها', 0, 'C00-D48', 'Neoplasms'),
  (4, 0, 1, 4, 'علائم نامشخص', 0, 'R00-R99', 'Ill-defined conditions'),
  (8, 0, 1, 8, 'علل مادري', 0, 'O00-O99', 'Maternal causes'),
  (101, 1, 0, 0, 'سل ريوي', 0, 'A15', 'Respiratory tuberculosis'),
  (102, 1, 0, 0, 'سپتي سمي', 0, 'A41', 'Sepsis'),
  (201, 2, 0, 0, 'سكته قلبي حاد', 0, 'I21', 'Acute myocardial infarction'),
  (202, 2, 0, 0, 'نارسايي قلبي', 1, 'I50', 'Heart failure'),
  (301, 3, 0, 0, 'سرطان پروستات', 0, 'C61', 'Malignant neoplasm of prostate'),
  (302, 3, 0, 0, 'سرطان پستان', 0, 'C50', 'Malignant neoplasm of breast'),
  (401, 4, 0, 0, 'ايست قلبي', 1, 'I46', 'Cardiac arrest'),
  (402, 4, 0, 0, 'كهولت سن', 0, 'R54', 'Senility'),
  (801, 8, 0, 0, 'پره اكلامپسي', 0, 'O14', 'Pre-eclampsia'),
  (802, 8, 0, 0, 'خونريزي پس از زايمان', 0, 'O72', 'Postpartum haemorrhage');

-- GenderId 1 male, 2 female, 3 both; PerhapsType 0 impossible, 1 improbable.
INSERT INTO tblDeathCondition VALUES
  (301, 301, 2, 0, '', 0, '', 0),
  (302, 302, 1, 0, '', 0, '', 1),
  (402, 402, 3, 0, 'D', 40, 'Y', 0);

-- A university is named as its province, a health network as its city (with the city's code).
INSERT INTO tblHealthNetwork VALUES
  ('<نامشخص>', 0, '<نامشخص>', 0, ''),
  ('اصفهان', 10, 'اصفهان', 1001, 'اصفهان'),
  ('اصفهان', 10, 'كاشان', 1002, 'اصفهان'),
  ('تهران', 23, 'تهران', 2301, 'تهران'),
  ('تهران', 23, 'ري', 2302, 'تهران'),
  ('تهران', 23, 'شميرانات', 2303, 'تهران');

INSERT INTO tblHospital VALUES
  ('كاشان', 'بيمارستان شهيد بهشتي', 100201),
  ('كاشان', 'بيمارستان نقوي', 100202),
  ('ري', 'بيمارستان هفت تير', 230201);

INSERT INTO tblAreaProvince VALUES
  ('10', 'اصفهان', 'اصفهان'), ('10', 'اصفهان', 'كاشان'),
  ('23', 'تهران', 'تهران'), ('23', 'تهران', 'ري'), ('23', 'تهران', 'شميرانات');

INSERT INTO tblAreaCity VALUES
  ('1001', 'اصفهان', 'اصفهان'), ('1002', 'كاشان', 'اصفهان'),
  ('2301', 'تهران', 'تهران'), ('2302', 'ري', 'تهران'), ('2303', 'شميرانات', 'تهران');

INSERT INTO tblAreaDistrict VALUES
  ('100201', 'برزك', 'كاشان'), ('100202', 'قمصر', 'كاشان'),
  ('230201', 'مركزي', 'ري'), ('230202', 'كهريزك', 'ري');

INSERT INTO tblAreaTown VALUES
  ('10020101', 'كاشان', 'كاشان', 'برزك'), ('10020201', 'قمصر', 'كاشان', 'قمصر'),
  ('23020101', 'ري', 'ري', 'مركزي'), ('23020201', 'كهريزك', 'ري', 'كهريزك');

INSERT INTO tblAreaRural VALUES
  ('10020102', 'كوير', 'كاشان', 'برزك'), ('10020202', 'جوشقان', 'كاشان', 'قمصر'),
  ('23020202', 'غني آباد', 'ري', 'كهريزك');

INSERT INTO tblAreaVillage VALUES
  ('1002010201', 'ابوزيدآباد', 'كوير'), ('1002020201', 'كامو', 'جوشقان'),
  ('2302020201', 'قلعه نو', 'غني آباد');

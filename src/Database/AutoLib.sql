-- AutoLib database schema and seed data for PostgreSQL.
-- Names are unquoted, so PostgreSQL folds them to lower case and the program's mixed-case SQL
-- matches them. Column types follow the program's readers: GetInt16/GetByte -> smallint,
-- GetInt64 -> bigint, GetDouble -> double precision, GetDateTime -> timestamp, pictures -> bytea,
-- text read with GetString -> citext NOT NULL DEFAULT ''. citext compares, sorts and groups
-- without regard to case, as SQL Server's default collation does (so 'admin' finds 'ADMIN').
CREATE EXTENSION IF NOT EXISTS citext;

-- SQL Server functions the program's SQL calls.
CREATE FUNCTION GetDate() RETURNS timestamp
    LANGUAGE sql STABLE AS 'SELECT localtimestamp';

-- 1-based position of find in txt, 0 when absent (also for an empty find), ignoring case, like
-- SQL Server's.
CREATE FUNCTION CharIndex(find text, txt text) RETURNS integer
    LANGUAGE sql IMMUTABLE AS 'SELECT CASE WHEN find = '''' THEN 0 ELSE strpos(lower(txt), lower(find)) END';

-- Books
CREATE TABLE L_AccessionRegister (
    AccessionNo    bigint PRIMARY KEY,
    PurDate        timestamp,
    Author         citext NOT NULL DEFAULT '',
    OtherAuthors   citext NOT NULL DEFAULT '',
    Title          citext NOT NULL DEFAULT '',
    SubTitle       citext NOT NULL DEFAULT '',
    Subject        citext NOT NULL DEFAULT '',
    Reference      citext NOT NULL DEFAULT '',
    Status         citext NOT NULL DEFAULT '',
    Edition        citext NOT NULL DEFAULT '',
    Publisher      citext NOT NULL DEFAULT '',
    Pub_Place      citext NOT NULL DEFAULT '',
    Pub_Year       smallint NOT NULL DEFAULT 0,
    Pages          citext NOT NULL DEFAULT '',
    Volume         citext NOT NULL DEFAULT '',
    VolumeTitle    citext NOT NULL DEFAULT '',
    Source         citext NOT NULL DEFAULT '',
    SourcePlace    citext NOT NULL DEFAULT '',
    Cost           double precision NOT NULL DEFAULT 0,
    CostInfo       citext NOT NULL DEFAULT '',
    Currency       citext NOT NULL DEFAULT '',
    MediumLanguage citext NOT NULL DEFAULT '',
    BillNo         citext NOT NULL DEFAULT '',
    BillDate       timestamp,
    ClassNo        citext NOT NULL DEFAULT '',
    BookNo         citext NOT NULL DEFAULT '',
    ISBNNo         citext NOT NULL DEFAULT '',
    ISSNNo         citext NOT NULL DEFAULT '',
    SearchKeys     citext NOT NULL DEFAULT '',
    Series         citext NOT NULL DEFAULT '',
    SubSeries      citext NOT NULL DEFAULT '',
    IndexPlates    citext NOT NULL DEFAULT '',
    CDInfo         citext NOT NULL DEFAULT '',
    AdditionalInfo citext NOT NULL DEFAULT '',
    BookPlace      citext NOT NULL DEFAULT '',
    U_ID           citext NOT NULL DEFAULT '',
    PrnLang        citext NOT NULL DEFAULT ''
);

CREATE TABLE L_BooksImage (
    AccessionNumber bigint PRIMARY KEY,
    CoverPage       bytea,
    ContentPage     bytea
);

-- Magazines, journals, newspapers
CREATE TABLE L_MagazineFile (
    Title              citext NOT NULL DEFAULT '',
    PublishDate        timestamp NOT NULL,
    SameCopyID         smallint NOT NULL DEFAULT 1,
    FrequencyofArrival citext NOT NULL DEFAULT '',
    Category           citext NOT NULL DEFAULT '',
    Volum              citext NOT NULL DEFAULT '',
    Place              citext NOT NULL DEFAULT '',
    CDInfo             citext NOT NULL DEFAULT '',
    Reference          citext NOT NULL DEFAULT '',
    PrnLang            citext NOT NULL DEFAULT '',
    PRIMARY KEY (Title, PublishDate, SameCopyID)
);

CREATE TABLE L_JournalFile (
    Title              citext NOT NULL DEFAULT '',
    PublishDate        timestamp NOT NULL,
    SameCopyID         smallint NOT NULL DEFAULT 1,
    FrequencyofArrival citext NOT NULL DEFAULT '',
    Category           citext NOT NULL DEFAULT '',
    Volum              citext NOT NULL DEFAULT '',
    Place              citext NOT NULL DEFAULT '',
    CDInfo             citext NOT NULL DEFAULT '',
    Reference          citext NOT NULL DEFAULT '',
    PrnLang            citext NOT NULL DEFAULT '',
    PRIMARY KEY (Title, PublishDate, SameCopyID)
);

CREATE TABLE L_NewspaperFile (
    NewspaperName  citext NOT NULL DEFAULT '',
    PublishDate    timestamp NOT NULL,
    SameCopyID     smallint NOT NULL DEFAULT 1,
    MediumLanguage citext NOT NULL DEFAULT '',
    Place          citext NOT NULL DEFAULT '',
    PrnLang        citext NOT NULL DEFAULT '',
    PRIMARY KEY (NewspaperName, PublishDate, SameCopyID)
);

-- Issue / return registers
CREATE TABLE L_IssueReturnRegister (
    TransSeqDt     timestamp NOT NULL,
    IssuedDate     timestamp NOT NULL,
    AccessionNo    bigint NOT NULL,
    MemberType     citext NOT NULL DEFAULT '',
    MemberID       bigint NOT NULL,
    ForDays        smallint NOT NULL DEFAULT 0,
    IsReturned     citext NOT NULL DEFAULT 'N',
    ReturnedDate   timestamp,
    LateFine       double precision NOT NULL DEFAULT 0,
    IssuedByUser   citext NOT NULL DEFAULT '',
    ReturnedToUser citext NOT NULL DEFAULT ''
);

CREATE TABLE L_MagazineIssueReturn (
    TransSeqDt     timestamp NOT NULL,
    IssuedDate     timestamp NOT NULL,
    Title          citext NOT NULL DEFAULT '',
    PublishDate    timestamp NOT NULL,
    SameCopyID     smallint NOT NULL DEFAULT 1,
    MemberType     citext NOT NULL DEFAULT '',
    MemberID       bigint NOT NULL,
    ForDays        smallint NOT NULL DEFAULT 0,
    IsReturned     citext NOT NULL DEFAULT 'N',
    ReturnedDate   timestamp,
    LateFine       double precision NOT NULL DEFAULT 0,
    IssuedByUser   citext NOT NULL DEFAULT '',
    ReturnedToUser citext NOT NULL DEFAULT ''
);

CREATE TABLE L_JournalIssueReturn (
    TransSeqDt     timestamp NOT NULL,
    IssuedDate     timestamp NOT NULL,
    Title          citext NOT NULL DEFAULT '',
    PublishDate    timestamp NOT NULL,
    SameCopyID     smallint NOT NULL DEFAULT 1,
    MemberType     citext NOT NULL DEFAULT '',
    MemberID       bigint NOT NULL,
    ForDays        smallint NOT NULL DEFAULT 0,
    IsReturned     citext NOT NULL DEFAULT 'N',
    ReturnedDate   timestamp,
    LateFine       double precision NOT NULL DEFAULT 0,
    IssuedByUser   citext NOT NULL DEFAULT '',
    ReturnedToUser citext NOT NULL DEFAULT ''
);

CREATE TABLE L_NewspaperIssueReturn (
    TransSeqDt     timestamp NOT NULL,
    IssuedDate     timestamp NOT NULL,
    NewspaperName  citext NOT NULL DEFAULT '',
    PublishDate    timestamp NOT NULL,
    SameCopyID     smallint NOT NULL DEFAULT 1,
    MemberType     citext NOT NULL DEFAULT '',
    MemberID       bigint NOT NULL,
    ForDays        smallint NOT NULL DEFAULT 0,
    IsReturned     citext NOT NULL DEFAULT 'N',
    ReturnedDate   timestamp,
    LateFine       double precision NOT NULL DEFAULT 0,
    IssuedByUser   citext NOT NULL DEFAULT '',
    ReturnedToUser citext NOT NULL DEFAULT ''
);

-- Members and fines
CREATE TABLE L_MemberType (
    MemberType      citext PRIMARY KEY,
    MaxNoBooks      smallint NOT NULL DEFAULT 0,
    MaxNoDays       smallint NOT NULL DEFAULT 0,
    IsFineCharged   citext NOT NULL DEFAULT 'N',
    Rupees1         double precision NOT NULL DEFAULT 0,
    TillDays1       smallint NOT NULL DEFAULT 0,
    IsChargePerDay1 citext NOT NULL DEFAULT 'N',
    Rupees2         double precision NOT NULL DEFAULT 0,
    TillDays2       smallint NOT NULL DEFAULT 0,
    IsChargePerDay2 citext NOT NULL DEFAULT 'N',
    Rupees3         double precision NOT NULL DEFAULT 0,
    IsChargePerDay3 citext NOT NULL DEFAULT 'N'
);

CREATE TABLE L_Members (
    MemberID       bigint NOT NULL,
    MemberType     citext NOT NULL,
    MemberName     citext NOT NULL DEFAULT '',
    FatherName     citext NOT NULL DEFAULT '',
    Branch         citext NOT NULL DEFAULT '',
    Address        citext NOT NULL DEFAULT '',
    City           citext NOT NULL DEFAULT '',
    State          citext NOT NULL DEFAULT '',
    Contact_No1    citext NOT NULL DEFAULT '',
    Contact_No2    citext NOT NULL DEFAULT '',
    FineOpBal      double precision NOT NULL DEFAULT 0,
    AdditionalInfo citext NOT NULL DEFAULT '',
    PRIMARY KEY (MemberType, MemberID)
);

CREATE TABLE L_FineSubmission (
    ReceiptDate timestamp NOT NULL,
    ReceiptNo   citext NOT NULL DEFAULT '',
    UserID      citext NOT NULL DEFAULT '',
    FineAmount  double precision NOT NULL DEFAULT 0,
    MemberType  citext NOT NULL DEFAULT '',
    MemberID    bigint NOT NULL,
    TransSeqDt  timestamp NOT NULL
);

-- Print languages (FontSize is read with GetByte)
CREATE TABLE L_Language (
    PrintLanguage citext PRIMARY KEY,
    FontFace      citext NOT NULL DEFAULT '',
    FontSize      smallint NOT NULL DEFAULT 12
);

-- Users, services and rights
CREATE TABLE P_User (
    U_ID     citext PRIMARY KEY,
    U_Name   citext NOT NULL DEFAULT '',
    U_Type   citext NOT NULL DEFAULT 'O',
    Password citext NOT NULL DEFAULT '',
    Active   citext NOT NULL DEFAULT 'Y'
);

-- DefaultPermission and Allowed hold '1' or '0'; the other flags 'Y' or 'N'.
CREATE TABLE P_Services (
    ServiceNo         smallint PRIMARY KEY,
    ServiceName       citext NOT NULL DEFAULT '',
    DefaultPermission citext NOT NULL DEFAULT '0',
    AddNew            citext NOT NULL DEFAULT 'N',
    Mod               citext NOT NULL DEFAULT 'N',
    Del               citext NOT NULL DEFAULT 'N',
    Disp              citext NOT NULL DEFAULT 'N',
    Prn               citext NOT NULL DEFAULT 'N',
    PrnDupt           citext NOT NULL DEFAULT 'N'
);

CREATE TABLE P_ServiceAuthentication (
    ServiceNo smallint NOT NULL,
    U_ID      citext NOT NULL,
    Allowed   citext NOT NULL DEFAULT '0',
    AddNew    citext NOT NULL DEFAULT 'N',
    Mod       citext NOT NULL DEFAULT 'N',
    Del       citext NOT NULL DEFAULT 'N',
    Disp      citext NOT NULL DEFAULT 'N',
    Prn       citext NOT NULL DEFAULT 'N',
    PrnDupt   citext NOT NULL DEFAULT 'N',
    PRIMARY KEY (U_ID, ServiceNo)
);

-- Settings ('**' is the U_ID of settings shared by all users)
CREATE TABLE P_EnvironmentSetup (
    U_ID        citext NOT NULL,
    FieldDetail citext NOT NULL,
    FieldValue  citext NOT NULL DEFAULT '',
    PRIMARY KEY (U_ID, FieldDetail)
);

CREATE TABLE P_PrintSetupEnvironment (
    SetupFor    citext NOT NULL,
    FieldDetail citext NOT NULL,
    FieldValue  citext NOT NULL DEFAULT '',
    PRIMARY KEY (SetupFor, FieldDetail)
);

CREATE TABLE P_SymbleMap (
    PrintLanguage  citext NOT NULL,
    EnglishSymble  citext NOT NULL,
    LanguageSymble citext NOT NULL DEFAULT '',
    PRIMARY KEY (PrintLanguage, EnglishSymble)
);

-- Pictures
CREATE TABLE P_Photograph (
    MemberID      bigint NOT NULL,
    MemberType    citext NOT NULL,
    PassportPhoto bytea,
    StampPhoto    bytea,
    PRIMARY KEY (MemberType, MemberID)
);

CREATE TABLE P_UsedPicture (
    PictureID citext PRIMARY KEY,
    Picture   bytea
);

CREATE TABLE P_WriteoffBooks (
    AccessionNo bigint PRIMARY KEY,
    Narration   citext NOT NULL DEFAULT ''
);

-- One-row table for "Select GetDate() From P_Duel".
CREATE TABLE P_Duel (
    Dummy citext NOT NULL DEFAULT 'X'
);

-- Seed data
INSERT INTO P_Duel (Dummy) VALUES ('X');

INSERT INTO P_User (U_ID, U_Name, U_Type, Password, Active) VALUES
-- ADMIN password
    ('ADMIN', 'Administrator', 'A', '01AF', 'Y');

INSERT INTO L_Language (PrintLanguage, FontFace, FontSize) VALUES ('English', 'Arial', 12);

-- Report page settings: left margin, top margin and page length, in hundredths of an inch.
INSERT INTO P_EnvironmentSetup (U_ID, FieldDetail, FieldValue) VALUES
    ('**', 'PR_RP1_LM', '25'), ('**', 'PR_RP1_TM', '25'), ('**', 'PR_RP1_PL', '1100'),
    ('**', 'PR_RP2_LM', '25'), ('**', 'PR_RP2_TM', '25'), ('**', 'PR_RP2_PL', '1100'),
    ('**', 'PR_RP3_LM', '25'), ('**', 'PR_RP3_TM', '25'), ('**', 'PR_RP3_PL', '1100'),
    ('**', 'PR_RP4_LM', '25'), ('**', 'PR_RP4_TM', '25'), ('**', 'PR_RP4_PL', '1100'),
    ('**', 'PR_RP5_LM', '25'), ('**', 'PR_RP5_TM', '25'), ('**', 'PR_RP5_PL', '1100');

-- Spine label layout (frmSignPrint), in hundredths of an inch.
INSERT INTO P_PrintSetupEnvironment (SetupFor, FieldDetail, FieldValue) VALUES
    ('SpineLabel', 'LeftMargin', '25'), ('SpineLabel', 'TopMargin', '25'),
    ('SpineLabel', 'LabelWidth', '100'), ('SpineLabel', 'LabelHeight', '125');

-- One row per service code the program checks, named after its menu item. New users get these
-- rights (DefaultPermission '1' = allowed).
INSERT INTO P_Services (ServiceNo, ServiceName, DefaultPermission, AddNew, Mod, Del, Disp, Prn, PrnDupt) VALUES
    (130,  'Image Management',               '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (400,  'Bar Code Printing',              '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (460,  'Environment Setting',            '0', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (500,  'Backup Database',                '0', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (510,  'Restore Database',               '0', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (520,  'Connection To Database Server',  '0', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (600,  'Books Entry',                    '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (610,  'Magazines Entry',                '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (620,  'Newspaper Entry',                '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (630,  'Journal Entry',                  '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (700,  'Member Type Creation',           '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (710,  'Member Entry Form',              '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (800,  'Books Issue/Return',             '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (810,  'Magazines Issue/Return',         '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (820,  'Newspaper Issue/Return',         '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (825,  'Journal Issue/Return',           '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (830,  'Fine Submission',                '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (900,  'Issued Books List',              '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (910,  'Due Books On Members',           '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (920,  'Fine Details of Member',         '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (930,  'Fine List of All Members',       '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (940,  'Catalogue Search',               '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (950,  'Current Status of Library',      '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (960,  'Library Audit List',             '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (1000, 'Members List',                   '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (1010, 'Books List',                     '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (1020, 'Magazines List',                 '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (1030, 'Newspaper List',                 '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (1040, 'Journal List',                   '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
    (1050, 'Print Library Card',             '1', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y');

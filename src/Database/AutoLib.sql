-- AutoLib database schema and seed data for PostgreSQL.
-- Names are unquoted, so PostgreSQL folds them to lower case and the program's mixed-case SQL
-- matches them. Column types follow the program's readers: GetInt16/GetByte -> smallint,
-- GetInt64 -> bigint, GetDouble -> double precision, GetDateTime -> timestamp, pictures -> bytea,
-- text read with GetString -> varchar NOT NULL DEFAULT ''.

-- SQL Server functions the program's SQL calls.
CREATE FUNCTION GetDate() RETURNS timestamp
    LANGUAGE sql STABLE AS 'SELECT localtimestamp';

-- 1-based position of find in txt, 0 when absent (also for an empty find), like SQL Server's.
CREATE FUNCTION CharIndex(find text, txt text) RETURNS integer
    LANGUAGE sql IMMUTABLE AS 'SELECT CASE WHEN find = '''' THEN 0 ELSE strpos(txt, find) END';

-- Books
CREATE TABLE L_AccessionRegister (
    AccessionNo    bigint PRIMARY KEY,
    PurDate        timestamp,
    Author         varchar NOT NULL DEFAULT '',
    OtherAuthors   varchar NOT NULL DEFAULT '',
    Title          varchar NOT NULL DEFAULT '',
    SubTitle       varchar NOT NULL DEFAULT '',
    Subject        varchar NOT NULL DEFAULT '',
    Reference      varchar NOT NULL DEFAULT '',
    Status         varchar NOT NULL DEFAULT '',
    Edition        varchar NOT NULL DEFAULT '',
    Publisher      varchar NOT NULL DEFAULT '',
    Pub_Place      varchar NOT NULL DEFAULT '',
    Pub_Year       smallint NOT NULL DEFAULT 0,
    Pages          varchar NOT NULL DEFAULT '',
    Volume         varchar NOT NULL DEFAULT '',
    VolumeTitle    varchar NOT NULL DEFAULT '',
    Source         varchar NOT NULL DEFAULT '',
    SourcePlace    varchar NOT NULL DEFAULT '',
    Cost           double precision NOT NULL DEFAULT 0,
    CostInfo       varchar NOT NULL DEFAULT '',
    Currency       varchar NOT NULL DEFAULT '',
    MediumLanguage varchar NOT NULL DEFAULT '',
    BillNo         varchar NOT NULL DEFAULT '',
    BillDate       timestamp,
    ClassNo        varchar NOT NULL DEFAULT '',
    BookNo         varchar NOT NULL DEFAULT '',
    ISBNNo         varchar NOT NULL DEFAULT '',
    ISSNNo         varchar NOT NULL DEFAULT '',
    SearchKeys     varchar NOT NULL DEFAULT '',
    Series         varchar NOT NULL DEFAULT '',
    SubSeries      varchar NOT NULL DEFAULT '',
    IndexPlates    varchar NOT NULL DEFAULT '',
    CDInfo         varchar NOT NULL DEFAULT '',
    AdditionalInfo varchar NOT NULL DEFAULT '',
    BookPlace      varchar NOT NULL DEFAULT '',
    U_ID           varchar NOT NULL DEFAULT '',
    PrnLang        varchar NOT NULL DEFAULT ''
);

CREATE TABLE L_BooksImage (
    AccessionNumber bigint PRIMARY KEY,
    CoverPage       bytea,
    ContentPage     bytea
);

-- Magazines, journals, newspapers
CREATE TABLE L_MagazineFile (
    Title              varchar NOT NULL DEFAULT '',
    PublishDate        timestamp NOT NULL,
    SameCopyID         smallint NOT NULL DEFAULT 1,
    FrequencyofArrival varchar NOT NULL DEFAULT '',
    Category           varchar NOT NULL DEFAULT '',
    Volum              varchar NOT NULL DEFAULT '',
    Place              varchar NOT NULL DEFAULT '',
    CDInfo             varchar NOT NULL DEFAULT '',
    Reference          varchar NOT NULL DEFAULT '',
    PrnLang            varchar NOT NULL DEFAULT '',
    PRIMARY KEY (Title, PublishDate, SameCopyID)
);

CREATE TABLE L_JournalFile (
    Title              varchar NOT NULL DEFAULT '',
    PublishDate        timestamp NOT NULL,
    SameCopyID         smallint NOT NULL DEFAULT 1,
    FrequencyofArrival varchar NOT NULL DEFAULT '',
    Category           varchar NOT NULL DEFAULT '',
    Volum              varchar NOT NULL DEFAULT '',
    Place              varchar NOT NULL DEFAULT '',
    CDInfo             varchar NOT NULL DEFAULT '',
    Reference          varchar NOT NULL DEFAULT '',
    PrnLang            varchar NOT NULL DEFAULT '',
    PRIMARY KEY (Title, PublishDate, SameCopyID)
);

CREATE TABLE L_NewspaperFile (
    NewspaperName  varchar NOT NULL DEFAULT '',
    PublishDate    timestamp NOT NULL,
    SameCopyID     smallint NOT NULL DEFAULT 1,
    MediumLanguage varchar NOT NULL DEFAULT '',
    Place          varchar NOT NULL DEFAULT '',
    PrnLang        varchar NOT NULL DEFAULT '',
    PRIMARY KEY (NewspaperName, PublishDate, SameCopyID)
);

-- Issue / return registers
CREATE TABLE L_IssueReturnRegister (
    TransSeqDt     timestamp NOT NULL,
    IssuedDate     timestamp NOT NULL,
    AccessionNo    bigint NOT NULL,
    MemberType     varchar NOT NULL DEFAULT '',
    MemberID       bigint NOT NULL,
    ForDays        smallint NOT NULL DEFAULT 0,
    IsReturned     varchar NOT NULL DEFAULT 'N',
    ReturnedDate   timestamp,
    LateFine       double precision NOT NULL DEFAULT 0,
    IssuedByUser   varchar NOT NULL DEFAULT '',
    ReturnedToUser varchar NOT NULL DEFAULT ''
);

CREATE TABLE L_MagazineIssueReturn (
    TransSeqDt     timestamp NOT NULL,
    IssuedDate     timestamp NOT NULL,
    Title          varchar NOT NULL DEFAULT '',
    PublishDate    timestamp NOT NULL,
    SameCopyID     smallint NOT NULL DEFAULT 1,
    MemberType     varchar NOT NULL DEFAULT '',
    MemberID       bigint NOT NULL,
    ForDays        smallint NOT NULL DEFAULT 0,
    IsReturned     varchar NOT NULL DEFAULT 'N',
    ReturnedDate   timestamp,
    LateFine       double precision NOT NULL DEFAULT 0,
    IssuedByUser   varchar NOT NULL DEFAULT '',
    ReturnedToUser varchar NOT NULL DEFAULT ''
);

CREATE TABLE L_JournalIssueReturn (
    TransSeqDt     timestamp NOT NULL,
    IssuedDate     timestamp NOT NULL,
    Title          varchar NOT NULL DEFAULT '',
    PublishDate    timestamp NOT NULL,
    SameCopyID     smallint NOT NULL DEFAULT 1,
    MemberType     varchar NOT NULL DEFAULT '',
    MemberID       bigint NOT NULL,
    ForDays        smallint NOT NULL DEFAULT 0,
    IsReturned     varchar NOT NULL DEFAULT 'N',
    ReturnedDate   timestamp,
    LateFine       double precision NOT NULL DEFAULT 0,
    IssuedByUser   varchar NOT NULL DEFAULT '',
    ReturnedToUser varchar NOT NULL DEFAULT ''
);

CREATE TABLE L_NewspaperIssueReturn (
    TransSeqDt     timestamp NOT NULL,
    IssuedDate     timestamp NOT NULL,
    NewspaperName  varchar NOT NULL DEFAULT '',
    PublishDate    timestamp NOT NULL,
    SameCopyID     smallint NOT NULL DEFAULT 1,
    MemberType     varchar NOT NULL DEFAULT '',
    MemberID       bigint NOT NULL,
    ForDays        smallint NOT NULL DEFAULT 0,
    IsReturned     varchar NOT NULL DEFAULT 'N',
    ReturnedDate   timestamp,
    LateFine       double precision NOT NULL DEFAULT 0,
    IssuedByUser   varchar NOT NULL DEFAULT '',
    ReturnedToUser varchar NOT NULL DEFAULT ''
);

-- Members and fines
CREATE TABLE L_MemberType (
    MemberType      varchar PRIMARY KEY,
    MaxNoBooks      smallint NOT NULL DEFAULT 0,
    MaxNoDays       smallint NOT NULL DEFAULT 0,
    IsFineCharged   varchar NOT NULL DEFAULT 'N',
    Rupees1         double precision NOT NULL DEFAULT 0,
    TillDays1       smallint NOT NULL DEFAULT 0,
    IsChargePerDay1 varchar NOT NULL DEFAULT 'N',
    Rupees2         double precision NOT NULL DEFAULT 0,
    TillDays2       smallint NOT NULL DEFAULT 0,
    IsChargePerDay2 varchar NOT NULL DEFAULT 'N',
    Rupees3         double precision NOT NULL DEFAULT 0,
    IsChargePerDay3 varchar NOT NULL DEFAULT 'N'
);

CREATE TABLE L_Members (
    MemberID       bigint NOT NULL,
    MemberType     varchar NOT NULL,
    MemberName     varchar NOT NULL DEFAULT '',
    FatherName     varchar NOT NULL DEFAULT '',
    Branch         varchar NOT NULL DEFAULT '',
    Address        varchar NOT NULL DEFAULT '',
    City           varchar NOT NULL DEFAULT '',
    State          varchar NOT NULL DEFAULT '',
    Contact_No1    varchar NOT NULL DEFAULT '',
    Contact_No2    varchar NOT NULL DEFAULT '',
    FineOpBal      double precision NOT NULL DEFAULT 0,
    AdditionalInfo varchar NOT NULL DEFAULT '',
    PRIMARY KEY (MemberType, MemberID)
);

CREATE TABLE L_FineSubmission (
    ReceiptDate timestamp NOT NULL,
    ReceiptNo   varchar NOT NULL DEFAULT '',
    UserID      varchar NOT NULL DEFAULT '',
    FineAmount  double precision NOT NULL DEFAULT 0,
    MemberType  varchar NOT NULL DEFAULT '',
    MemberID    bigint NOT NULL,
    TransSeqDt  timestamp NOT NULL
);

-- Print languages (FontSize is read with GetByte)
CREATE TABLE L_Language (
    PrintLanguage varchar PRIMARY KEY,
    FontFace      varchar NOT NULL DEFAULT '',
    FontSize      smallint NOT NULL DEFAULT 12
);

-- Users, services and rights
CREATE TABLE P_User (
    U_ID     varchar PRIMARY KEY,
    U_Name   varchar NOT NULL DEFAULT '',
    U_Type   varchar NOT NULL DEFAULT 'O',
    Password varchar NOT NULL DEFAULT '',
    Active   varchar NOT NULL DEFAULT 'Y'
);

-- DefaultPermission and Allowed hold '1' or '0'; the other flags 'Y' or 'N'.
CREATE TABLE P_Services (
    ServiceNo         smallint PRIMARY KEY,
    ServiceName       varchar NOT NULL DEFAULT '',
    DefaultPermission varchar NOT NULL DEFAULT '0',
    AddNew            varchar NOT NULL DEFAULT 'N',
    Mod               varchar NOT NULL DEFAULT 'N',
    Del               varchar NOT NULL DEFAULT 'N',
    Disp              varchar NOT NULL DEFAULT 'N',
    Prn               varchar NOT NULL DEFAULT 'N',
    PrnDupt           varchar NOT NULL DEFAULT 'N'
);

CREATE TABLE P_ServiceAuthentication (
    ServiceNo smallint NOT NULL,
    U_ID      varchar NOT NULL,
    Allowed   varchar NOT NULL DEFAULT '0',
    AddNew    varchar NOT NULL DEFAULT 'N',
    Mod       varchar NOT NULL DEFAULT 'N',
    Del       varchar NOT NULL DEFAULT 'N',
    Disp      varchar NOT NULL DEFAULT 'N',
    Prn       varchar NOT NULL DEFAULT 'N',
    PrnDupt   varchar NOT NULL DEFAULT 'N',
    PRIMARY KEY (U_ID, ServiceNo)
);

-- Settings ('**' is the U_ID of settings shared by all users)
CREATE TABLE P_EnvironmentSetup (
    U_ID        varchar NOT NULL,
    FieldDetail varchar NOT NULL,
    FieldValue  varchar NOT NULL DEFAULT '',
    PRIMARY KEY (U_ID, FieldDetail)
);

CREATE TABLE P_PrintSetupEnvironment (
    SetupFor    varchar NOT NULL,
    FieldDetail varchar NOT NULL,
    FieldValue  varchar NOT NULL DEFAULT '',
    PRIMARY KEY (SetupFor, FieldDetail)
);

CREATE TABLE P_SymbleMap (
    PrintLanguage  varchar NOT NULL,
    EnglishSymble  varchar NOT NULL,
    LanguageSymble varchar NOT NULL DEFAULT '',
    PRIMARY KEY (PrintLanguage, EnglishSymble)
);

-- Pictures
CREATE TABLE P_Photograph (
    MemberID      bigint NOT NULL,
    MemberType    varchar NOT NULL,
    PassportPhoto bytea,
    StampPhoto    bytea,
    PRIMARY KEY (MemberType, MemberID)
);

CREATE TABLE P_UsedPicture (
    PictureID varchar PRIMARY KEY,
    Picture   bytea
);

CREATE TABLE P_WriteoffBooks (
    AccessionNo bigint PRIMARY KEY,
    Narration   varchar NOT NULL DEFAULT ''
);

-- One-row table for "Select GetDate() From P_Duel".
CREATE TABLE P_Duel (
    Dummy varchar NOT NULL DEFAULT 'X'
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
    ('**', 'PR_RP4_LM', '25'), ('**', 'PR_RP4_TM', '25'), ('**', 'PR_RP4_PL', '1100');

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

-- MMKatalog: the catalogue database (parts 003, 006, 007).
-- SQLite DDL with SQL Server type names, run by stubs/SqlServer when it creates the database file.
-- Identity columns are written INTEGER PRIMARY KEY AUTOINCREMENT (numbers are not reused, as in SQL Server); text columns compare case-insensitively
-- (COLLATE NOCASE) as on SQL Server; (max) is SQL Server's maximum length.

CREATE TABLE tblAdjustingSystemsTranslation (
    tblAdjustingSystemsTranslationID INTEGER PRIMARY KEY AUTOINCREMENT,
    Name nvarchar(255) COLLATE NOCASE,
    Description nvarchar(255) COLLATE NOCASE,
    de nvarchar(255) COLLATE NOCASE,
    en nvarchar(255) COLLATE NOCASE,
    fr nvarchar(255) COLLATE NOCASE,
    ko nvarchar(255) COLLATE NOCASE,
    it nvarchar(255) COLLATE NOCASE,
    fi nvarchar(255) COLLATE NOCASE,
    zhtw nvarchar(255) COLLATE NOCASE,
    da nvarchar(255) COLLATE NOCASE,
    ru nvarchar(255) COLLATE NOCASE,
    sl nvarchar(255) COLLATE NOCASE,
    es nvarchar(255) COLLATE NOCASE,
    he nvarchar(255) COLLATE NOCASE,
    no nvarchar(255) COLLATE NOCASE,
    pt nvarchar(255) COLLATE NOCASE,
    tr nvarchar(255) COLLATE NOCASE,
    hu nvarchar(255) COLLATE NOCASE,
    pl nvarchar(255) COLLATE NOCASE,
    nl nvarchar(255) COLLATE NOCASE,
    cs nvarchar(255) COLLATE NOCASE,
    sv nvarchar(255) COLLATE NOCASE,
    th nvarchar(255) COLLATE NOCASE,
    ja nvarchar(255) COLLATE NOCASE,
    ar nvarchar(255) COLLATE NOCASE,
    CreatedBy nvarchar(255) COLLATE NOCASE,
    Created datetime,
    ModifiedBy nvarchar(255) COLLATE NOCASE,
    Modified datetime
);

CREATE TABLE tblApi (
    tblApiID INTEGER PRIMARY KEY AUTOINCREMENT,
    UserName nvarchar(255) COLLATE NOCASE,
    Password nvarchar(255) COLLATE NOCASE,
    DirectAuthentication bit,
    UrlBasePath nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblCatalogGUITranslation (
    tblCatalogGUITranslationID INTEGER PRIMARY KEY AUTOINCREMENT,
    Name nvarchar(255) COLLATE NOCASE,
    Description nvarchar(255) COLLATE NOCASE,
    de nvarchar(255) COLLATE NOCASE,
    en nvarchar(255) COLLATE NOCASE,
    fr nvarchar(255) COLLATE NOCASE,
    ko nvarchar(255) COLLATE NOCASE,
    it nvarchar(255) COLLATE NOCASE,
    fi nvarchar(255) COLLATE NOCASE,
    zhtw nvarchar(255) COLLATE NOCASE,
    da nvarchar(255) COLLATE NOCASE,
    ru nvarchar(255) COLLATE NOCASE,
    sl nvarchar(255) COLLATE NOCASE,
    es nvarchar(255) COLLATE NOCASE,
    he nvarchar(255) COLLATE NOCASE,
    no nvarchar(255) COLLATE NOCASE,
    pt nvarchar(255) COLLATE NOCASE,
    tr nvarchar(255) COLLATE NOCASE,
    hu nvarchar(255) COLLATE NOCASE,
    pl nvarchar(255) COLLATE NOCASE,
    nl nvarchar(255) COLLATE NOCASE,
    cs nvarchar(255) COLLATE NOCASE,
    sv nvarchar(255) COLLATE NOCASE,
    th nvarchar(255) COLLATE NOCASE,
    ja nvarchar(255) COLLATE NOCASE,
    ar nvarchar(255) COLLATE NOCASE,
    CreatedBy nvarchar(255) COLLATE NOCASE,
    Created datetime,
    ModifiedBy nvarchar(255) COLLATE NOCASE,
    Modified datetime
);

CREATE TABLE tblCatalogWhatsNew (
    tblCatalogWhatsNewID INTEGER PRIMARY KEY AUTOINCREMENT,
    fk_tblCatalogGUITranslation int,
    Value nvarchar(255) COLLATE NOCASE,
    TimeStamp datetime,
    fk_tblDocumentID int,
    fk_tblSpezifikationTypHerstellerID int,
    fk_tblSuggestionDefinitionID int
);

CREATE TABLE tblCommentTranslation (
    tblCommentTranslationID INTEGER PRIMARY KEY AUTOINCREMENT,
    de nvarchar(max) COLLATE NOCASE,
    en nvarchar(max) COLLATE NOCASE,
    fr nvarchar(max) COLLATE NOCASE,
    ko nvarchar(max) COLLATE NOCASE,
    it nvarchar(max) COLLATE NOCASE,
    fi nvarchar(max) COLLATE NOCASE,
    zhtw nvarchar(max) COLLATE NOCASE,
    da nvarchar(max) COLLATE NOCASE,
    ru nvarchar(max) COLLATE NOCASE,
    sl nvarchar(max) COLLATE NOCASE,
    es nvarchar(max) COLLATE NOCASE,
    he nvarchar(max) COLLATE NOCASE,
    no nvarchar(max) COLLATE NOCASE,
    pt nvarchar(max) COLLATE NOCASE,
    tr nvarchar(max) COLLATE NOCASE,
    hu nvarchar(max) COLLATE NOCASE,
    pl nvarchar(max) COLLATE NOCASE,
    nl nvarchar(max) COLLATE NOCASE,
    cs nvarchar(max) COLLATE NOCASE,
    sv nvarchar(max) COLLATE NOCASE,
    th nvarchar(max) COLLATE NOCASE,
    ja nvarchar(max) COLLATE NOCASE,
    ar nvarchar(max) COLLATE NOCASE
);

CREATE TABLE tblDimensionAllocation (
    tblDimensionAllocationID INTEGER PRIMARY KEY AUTOINCREMENT,
    fk_tblDimensioningID int,
    STS1 nvarchar(255) COLLATE NOCASE,
    STS2 nvarchar(255) COLLATE NOCASE,
    STS3 nvarchar(255) COLLATE NOCASE,
    STS4 nvarchar(255) COLLATE NOCASE,
    STS5 nvarchar(255) COLLATE NOCASE,
    STS6 nvarchar(255) COLLATE NOCASE,
    STS7 nvarchar(255) COLLATE NOCASE,
    STS8 nvarchar(255) COLLATE NOCASE,
    STS9 nvarchar(255) COLLATE NOCASE,
    STS10 nvarchar(255) COLLATE NOCASE,
    STS11 nvarchar(255) COLLATE NOCASE,
    STS12 nvarchar(255) COLLATE NOCASE,
    STS13 nvarchar(255) COLLATE NOCASE,
    STS14 nvarchar(255) COLLATE NOCASE,
    STS15 nvarchar(255) COLLATE NOCASE,
    STS16 nvarchar(255) COLLATE NOCASE,
    STS17 nvarchar(255) COLLATE NOCASE,
    STS18 nvarchar(255) COLLATE NOCASE,
    STS19 nvarchar(255) COLLATE NOCASE,
    STS20 nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblDimensioning (
    tblDimensioningID INTEGER PRIMARY KEY AUTOINCREMENT,
    Comment nvarchar(255) COLLATE NOCASE,
    Dimensioning nvarchar(max) COLLATE NOCASE,
    Picture nvarchar(255) COLLATE NOCASE,
    DocumentTranslationID int,
    Picture_Katalog varbinary(max),
    ChangedTimeStamp datetime,
    CommentTranslationID int,
    ChangedUser nvarchar(255) COLLATE NOCASE,
    PrintOnDemandTyp int,
    Picture_CAD varbinary(max),
    Created datetime,
    Modified datetime,
    CreatedBy nvarchar(255) COLLATE NOCASE,
    ModifiedBy nvarchar(255) COLLATE NOCASE,
    CreatedHost nvarchar(255) COLLATE NOCASE,
    ModifiedHost nvarchar(255) COLLATE NOCASE
);
-- 006 clsParamsDefinitionBase.AddNew reports a duplicate key as "a record with this name exists".
CREATE UNIQUE INDEX IX_tblDimensioning_Comment ON tblDimensioning (Comment);

CREATE TABLE tblDocument (
    tblDocumentID INTEGER PRIMARY KEY AUTOINCREMENT,
    Document nvarchar(255) COLLATE NOCASE,
    Path nvarchar(255) COLLATE NOCASE,
    Comment nvarchar(255) COLLATE NOCASE,
    Category nvarchar(255) COLLATE NOCASE,
    Message nvarchar(255) COLLATE NOCASE,
    CAD_DOCNR nvarchar(255) COLLATE NOCASE,
    CAD_Revision nvarchar(255) COLLATE NOCASE,
    CAD_Version nvarchar(255) COLLATE NOCASE,
    X float,
    Adjustment nvarchar(255) COLLATE NOCASE,
    KTXT nvarchar(255) COLLATE NOCASE,
    Preview nvarchar(255) COLLATE NOCASE,
    PreviewThumb nvarchar(255) COLLATE NOCASE,
    Animation nvarchar(255) COLLATE NOCASE,
    StaticAnimation nvarchar(255) COLLATE NOCASE,
    PDF nvarchar(255) COLLATE NOCASE,
    PDFOrig nvarchar(255) COLLATE NOCASE,
    PNGOrig nvarchar(255) COLLATE NOCASE,
    DXF nvarchar(255) COLLATE NOCASE,
    STL nvarchar(255) COLLATE NOCASE,
    STEP nvarchar(255) COLLATE NOCASE,
    SAT nvarchar(255) COLLATE NOCASE,
    IK bit,
    MNR nvarchar(255) COLLATE NOCASE,
    Enabled bit,
    STSGroup nvarchar(255) COLLATE NOCASE,
    STS1 nvarchar(255) COLLATE NOCASE,
    STS1Text nvarchar(255) COLLATE NOCASE,
    STS2 nvarchar(255) COLLATE NOCASE,
    STS2Text nvarchar(255) COLLATE NOCASE,
    STS3 nvarchar(255) COLLATE NOCASE,
    STS3Text nvarchar(255) COLLATE NOCASE,
    STS4 nvarchar(255) COLLATE NOCASE,
    STS4Text nvarchar(255) COLLATE NOCASE,
    STS5 nvarchar(255) COLLATE NOCASE,
    STS5Text nvarchar(255) COLLATE NOCASE,
    STS6 nvarchar(255) COLLATE NOCASE,
    STS6Text nvarchar(255) COLLATE NOCASE,
    STS7 nvarchar(255) COLLATE NOCASE,
    STS7Text nvarchar(255) COLLATE NOCASE,
    STS8 nvarchar(255) COLLATE NOCASE,
    STS8Text nvarchar(255) COLLATE NOCASE,
    STS9 nvarchar(255) COLLATE NOCASE,
    STS9Text nvarchar(255) COLLATE NOCASE,
    STS10 nvarchar(255) COLLATE NOCASE,
    STS10Text nvarchar(255) COLLATE NOCASE,
    STS11 nvarchar(255) COLLATE NOCASE,
    STS11Text nvarchar(255) COLLATE NOCASE,
    STS12 nvarchar(255) COLLATE NOCASE,
    STS12Text nvarchar(255) COLLATE NOCASE,
    STS13 nvarchar(255) COLLATE NOCASE,
    STS13Text nvarchar(255) COLLATE NOCASE,
    STS14 nvarchar(255) COLLATE NOCASE,
    STS14Text nvarchar(255) COLLATE NOCASE,
    STS15 nvarchar(255) COLLATE NOCASE,
    STS15Text nvarchar(255) COLLATE NOCASE,
    STS16 nvarchar(255) COLLATE NOCASE,
    STS16Text nvarchar(255) COLLATE NOCASE,
    STS17 nvarchar(255) COLLATE NOCASE,
    STS17TEXT nvarchar(255) COLLATE NOCASE,
    STS18 nvarchar(255) COLLATE NOCASE,
    STS18TEXT nvarchar(255) COLLATE NOCASE,
    STS19 nvarchar(255) COLLATE NOCASE,
    STS19TEXT nvarchar(255) COLLATE NOCASE,
    STS20 nvarchar(255) COLLATE NOCASE,
    STS20TEXT nvarchar(255) COLLATE NOCASE,
    Description3 nvarchar(255) COLLATE NOCASE,
    PNGDrawing nvarchar(255) COLLATE NOCASE,
    Document2 nvarchar(255) COLLATE NOCASE,
    Dimension nvarchar(255) COLLATE NOCASE,
    FK_tblDimensioningID int,
    DimensionComment nvarchar(255) COLLATE NOCASE,
    Pict_CAD_A_1 nvarchar(255) COLLATE NOCASE,
    Pict_CAD_A_2 nvarchar(255) COLLATE NOCASE,
    Pict_CAD_S_1 nvarchar(255) COLLATE NOCASE,
    Pict_CAD_S_2 nvarchar(255) COLLATE NOCASE,
    Pict_CAD_G_1 nvarchar(255) COLLATE NOCASE,
    Pict_CAD_G_2 nvarchar(255) COLLATE NOCASE,
    Description nvarchar(255) COLLATE NOCASE,
    ToolDirection int,
    Torque nvarchar(255) COLLATE NOCASE,
    SpindleSpeed nvarchar(255) COLLATE NOCASE,
    DirectionOfRotation int,
    Transmission nvarchar(255) COLLATE NOCASE,
    Pressure nvarchar(255) COLLATE NOCASE,
    Gewicht float,
    StandardPreis decimal(18,4),
    Modified datetime,
    Created datetime DEFAULT CURRENT_TIMESTAMP,
    ModifiedBy nvarchar(255) COLLATE NOCASE,
    CreatedBy nvarchar(255) COLLATE NOCASE,
    Pict_POD_Col nvarchar(255) COLLATE NOCASE,
    Pict_POD_SW nvarchar(255) COLLATE NOCASE,
    STEPDIN4003 nvarchar(255) COLLATE NOCASE,
    STS_ID int,
    PlmIdentity int,
    FK_tblSTSAllocationID int,
    DocumentHash nvarchar(255) COLLATE NOCASE,
    CommentHash nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblDocumentTranslation (
    tblDocumentTranslationID INTEGER PRIMARY KEY AUTOINCREMENT,
    de nvarchar(max) COLLATE NOCASE,
    en nvarchar(max) COLLATE NOCASE,
    fr nvarchar(max) COLLATE NOCASE,
    ko nvarchar(max) COLLATE NOCASE,
    it nvarchar(max) COLLATE NOCASE,
    fi nvarchar(max) COLLATE NOCASE,
    zhtw nvarchar(max) COLLATE NOCASE,
    da nvarchar(max) COLLATE NOCASE,
    ru nvarchar(max) COLLATE NOCASE,
    sl nvarchar(max) COLLATE NOCASE,
    es nvarchar(max) COLLATE NOCASE,
    he nvarchar(max) COLLATE NOCASE,
    no nvarchar(max) COLLATE NOCASE,
    pt nvarchar(max) COLLATE NOCASE,
    tr nvarchar(max) COLLATE NOCASE,
    hu nvarchar(max) COLLATE NOCASE,
    pl nvarchar(max) COLLATE NOCASE,
    nl nvarchar(max) COLLATE NOCASE,
    cs nvarchar(max) COLLATE NOCASE,
    sv nvarchar(max) COLLATE NOCASE,
    th nvarchar(max) COLLATE NOCASE,
    ja nvarchar(max) COLLATE NOCASE,
    ar nvarchar(max) COLLATE NOCASE
);

CREATE TABLE tblDrawingToDo (
    tblDrawingToDoID INTEGER PRIMARY KEY AUTOINCREMENT,
    MNR nvarchar(255) COLLATE NOCASE,
    Date datetime,
    Comment nvarchar(255) COLLATE NOCASE,
    Status int DEFAULT 0,
    KTXT nvarchar(255) COLLATE NOCASE,
    DocNumber nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblDrawingToDoSuggestion (
    tblDrawingToDoSuggestionID INTEGER PRIMARY KEY AUTOINCREMENT,
    FK_tblSuggestionDefinitionID int,
    FK_tblDrawingToDoID int
);

CREATE TABLE tblGroup (
    tblGroupID INTEGER PRIMARY KEY AUTOINCREMENT,
    Name nvarchar(255) COLLATE NOCASE,
    Beschreibung nvarchar(255) COLLATE NOCASE,
    RevolverTyp int,
    AGWSTS nvarchar(255) COLLATE NOCASE,
    AGWX nvarchar(255) COLLATE NOCASE,
    StatischSTS nvarchar(255) COLLATE NOCASE,
    StatischX nvarchar(255) COLLATE NOCASE,
    BlacklistDate datetime,
    LastMachineActualisation datetime,
    RevolverSize nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblGroupMachines (
    tblGroupMachinesID INTEGER PRIMARY KEY AUTOINCREMENT,
    SpezifikationTypHersteller int,
    GroupID int
);

CREATE TABLE tblGroupSTSAllocation (
    tblGroupSTSAllocationID INTEGER PRIMARY KEY AUTOINCREMENT,
    fk_tblGroupID int,
    Description nvarchar(255) COLLATE NOCASE,
    STS1 nvarchar(255) COLLATE NOCASE,
    STS2 nvarchar(255) COLLATE NOCASE,
    STS3 nvarchar(255) COLLATE NOCASE,
    STS4 nvarchar(255) COLLATE NOCASE,
    STS5 nvarchar(255) COLLATE NOCASE,
    STS6 nvarchar(255) COLLATE NOCASE,
    STS7 nvarchar(255) COLLATE NOCASE,
    STS8 nvarchar(255) COLLATE NOCASE,
    STS9 nvarchar(255) COLLATE NOCASE,
    STS10 nvarchar(255) COLLATE NOCASE,
    STS11 nvarchar(255) COLLATE NOCASE,
    STS12 nvarchar(255) COLLATE NOCASE,
    STS13 nvarchar(255) COLLATE NOCASE,
    STS14 nvarchar(255) COLLATE NOCASE,
    STS15 nvarchar(255) COLLATE NOCASE,
    STS16 nvarchar(255) COLLATE NOCASE,
    STS17 nvarchar(255) COLLATE NOCASE,
    STS18 nvarchar(255) COLLATE NOCASE,
    STS19 nvarchar(255) COLLATE NOCASE,
    STS20 nvarchar(255) COLLATE NOCASE,
    fk_tblKategorieID int
);

CREATE TABLE tblGroupSTSAllocationBlackList (
    tblGroupSTSAllocationBlackListID INTEGER PRIMARY KEY AUTOINCREMENT,
    fk_tblGroupID int,
    fk_tblDocumentID int
);

CREATE TABLE tblHersteller (
    tblHerstellerID INTEGER PRIMARY KEY AUTOINCREMENT,
    Hersteller nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblHerstellerTyp (
    tblHerstellerTypID INTEGER PRIMARY KEY AUTOINCREMENT,
    Hersteller int,
    Typ int
);

CREATE TABLE tblKategorie (
    tblKategorieID INTEGER PRIMARY KEY AUTOINCREMENT,
    Typ int,
    Kategorie nvarchar(255) COLLATE NOCASE,
    Fk_tblKategorieTranslationID int
);

CREATE TABLE tblKategorieSetDocument (
    tblKategorieSetDocumentID INTEGER PRIMARY KEY AUTOINCREMENT,
    KategorieSet int,
    Document int
);

CREATE TABLE tblKategorieTranslation (
    tblKategorieTranslationID INTEGER PRIMARY KEY AUTOINCREMENT,
    de nvarchar(max) COLLATE NOCASE,
    en nvarchar(max) COLLATE NOCASE,
    fr nvarchar(max) COLLATE NOCASE,
    ko nvarchar(max) COLLATE NOCASE,
    it nvarchar(max) COLLATE NOCASE,
    fi nvarchar(max) COLLATE NOCASE,
    zhtw nvarchar(max) COLLATE NOCASE,
    da nvarchar(max) COLLATE NOCASE,
    ru nvarchar(max) COLLATE NOCASE,
    sl nvarchar(max) COLLATE NOCASE,
    es nvarchar(max) COLLATE NOCASE,
    he nvarchar(max) COLLATE NOCASE,
    no nvarchar(max) COLLATE NOCASE,
    pt nvarchar(max) COLLATE NOCASE,
    tr nvarchar(max) COLLATE NOCASE,
    hu nvarchar(max) COLLATE NOCASE,
    pl nvarchar(max) COLLATE NOCASE,
    nl nvarchar(max) COLLATE NOCASE,
    cs nvarchar(max) COLLATE NOCASE,
    sv nvarchar(max) COLLATE NOCASE,
    th nvarchar(max) COLLATE NOCASE,
    ja nvarchar(max) COLLATE NOCASE,
    ar nvarchar(max) COLLATE NOCASE
);

CREATE TABLE tblKategorieTyp (
    tblKategorieTypID INTEGER PRIMARY KEY AUTOINCREMENT,
    Name nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblLormeniaPartners (
    tblLormeniaPartnersID INTEGER PRIMARY KEY AUTOINCREMENT,
    EMail nvarchar(255) COLLATE NOCASE,
    EMail2 nvarchar(255) COLLATE NOCASE,
    Adresse nvarchar(255) COLLATE NOCASE,
    Kommunikation nvarchar(255) COLLATE NOCASE,
    Code nvarchar(255) COLLATE NOCASE,
    Beschreibung nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblLormeniaPLZ (
    tblLormeniaPLZID INTEGER PRIMARY KEY AUTOINCREMENT,
    fk_tblLormeniaPartnersID int,
    Land nvarchar(255) COLLATE NOCASE,
    PLZA nvarchar(255) COLLATE NOCASE,
    PLZE nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblMachineSTSAllocationBlackList (
    tblMachineSTSAllocationBlackListID INTEGER PRIMARY KEY AUTOINCREMENT,
    fk_tblSpezifikationTypHerstellerID int,
    fk_tblDocumentID int
);

CREATE TABLE tblParamsBuffer (
    tblParamsBufferID INTEGER PRIMARY KEY AUTOINCREMENT,
    MNR nvarchar(255) COLLATE NOCASE,
    ParamsValueString nvarchar(max) COLLATE NOCASE,
    Created datetime,
    Modified datetime,
    ModifiedBy nvarchar(255) COLLATE NOCASE,
    CreatedBy nvarchar(255) COLLATE NOCASE,
    ModifiedHost nvarchar(255) COLLATE NOCASE,
    CreatedHost nvarchar(255) COLLATE NOCASE,
    fk_tblDimensioningID int
);

CREATE TABLE tblPCMainCategory (
    tblPCMainCategoryID INTEGER PRIMARY KEY AUTOINCREMENT,
    fk_tblKategorieTranslationID int,
    Name nvarchar(255) COLLATE NOCASE,
    Picture varbinary(max),
    Created datetime,
    Modified datetime,
    SchemaType int,
    CreatedBy nvarchar(255) COLLATE NOCASE,
    CreatedHost nvarchar(255) COLLATE NOCASE,
    ModifiedBy nvarchar(255) COLLATE NOCASE,
    ModifiedHost nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblPCS3Step1 (
    tblPCS3Step1ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fk_tblKategorieTranslationID int,
    Name nvarchar(255) COLLATE NOCASE,
    Picture varbinary(max),
    Created datetime,
    Modified datetime,
    SchemaType int
);

CREATE TABLE tblPCS3Step2 (
    tblPCS3Step2ID INTEGER PRIMARY KEY AUTOINCREMENT,
    fk_tblKategorieTranslationID int,
    fk_tblDimensioningID int,
    fk_tblPCS3Step1ID int,
    Name nvarchar(255) COLLATE NOCASE,
    Picture varbinary(max),
    Created datetime,
    Modified datetime
);

CREATE TABLE tblPCS3Step3 (
    tblPCS3Step3ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Name nvarchar(255) COLLATE NOCASE,
    Picture varbinary(max),
    Created datetime,
    Modified datetime,
    fk_tblCommentTranslation2ID int,
    fk_tblCommentTranslationID int,
    fk_tblDocumentTranslation2ID int,
    fk_tblDocumentTranslationID int,
    fk_tblPCS3Step2ID int,
    STS1 nvarchar(255) COLLATE NOCASE,
    STS1Text nvarchar(255) COLLATE NOCASE,
    STS2 nvarchar(255) COLLATE NOCASE,
    STS2Text nvarchar(255) COLLATE NOCASE,
    STS3 nvarchar(255) COLLATE NOCASE,
    STS3Text nvarchar(255) COLLATE NOCASE,
    STS4 nvarchar(255) COLLATE NOCASE,
    STS4Text nvarchar(255) COLLATE NOCASE,
    STS5 nvarchar(255) COLLATE NOCASE,
    STS5Text nvarchar(255) COLLATE NOCASE,
    STS6 nvarchar(255) COLLATE NOCASE,
    STS6Text nvarchar(255) COLLATE NOCASE,
    STS7 nvarchar(255) COLLATE NOCASE,
    STS7Text nvarchar(255) COLLATE NOCASE,
    STS8 nvarchar(255) COLLATE NOCASE,
    STS8Text nvarchar(255) COLLATE NOCASE,
    STS9 nvarchar(255) COLLATE NOCASE,
    STS9Text nvarchar(255) COLLATE NOCASE,
    STS10 nvarchar(255) COLLATE NOCASE,
    STS10Text nvarchar(255) COLLATE NOCASE,
    STS11 nvarchar(255) COLLATE NOCASE,
    STS11Text nvarchar(255) COLLATE NOCASE,
    STS12 nvarchar(255) COLLATE NOCASE,
    STS12Text nvarchar(255) COLLATE NOCASE,
    STS13 nvarchar(255) COLLATE NOCASE,
    STS13Text nvarchar(255) COLLATE NOCASE,
    STS14 nvarchar(255) COLLATE NOCASE,
    STS14Text nvarchar(255) COLLATE NOCASE,
    STS15 nvarchar(255) COLLATE NOCASE,
    STS15Text nvarchar(255) COLLATE NOCASE,
    STS16 nvarchar(255) COLLATE NOCASE,
    STS16Text nvarchar(255) COLLATE NOCASE,
    STS17 nvarchar(255) COLLATE NOCASE,
    STS17Text nvarchar(255) COLLATE NOCASE,
    STS18 nvarchar(255) COLLATE NOCASE,
    STS18Text nvarchar(255) COLLATE NOCASE,
    STS19 nvarchar(255) COLLATE NOCASE,
    STS19Text nvarchar(255) COLLATE NOCASE,
    STS20 nvarchar(255) COLLATE NOCASE,
    STS20Text nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblPCStep4STS (
    tblPCStep4STSID INTEGER PRIMARY KEY AUTOINCREMENT,
    Name nvarchar(255) COLLATE NOCASE,
    Picture varbinary(max),
    Created datetime,
    Modified datetime,
    fk_tblCommentTranslation2ID int,
    fk_tblCommentTranslationID int,
    fk_tblDocumentTranslation2ID int,
    fk_tblDocumentTranslationID int,
    fk_tblPCToolSubCategoryID int,
    STS1 nvarchar(255) COLLATE NOCASE,
    STS1Text nvarchar(255) COLLATE NOCASE,
    STS2 nvarchar(255) COLLATE NOCASE,
    STS2Text nvarchar(255) COLLATE NOCASE,
    STS3 nvarchar(255) COLLATE NOCASE,
    STS3Text nvarchar(255) COLLATE NOCASE,
    STS4 nvarchar(255) COLLATE NOCASE,
    STS4Text nvarchar(255) COLLATE NOCASE,
    STS5 nvarchar(255) COLLATE NOCASE,
    STS5Text nvarchar(255) COLLATE NOCASE,
    STS6 nvarchar(255) COLLATE NOCASE,
    STS6Text nvarchar(255) COLLATE NOCASE,
    STS7 nvarchar(255) COLLATE NOCASE,
    STS7Text nvarchar(255) COLLATE NOCASE,
    STS8 nvarchar(255) COLLATE NOCASE,
    STS8Text nvarchar(255) COLLATE NOCASE,
    STS9 nvarchar(255) COLLATE NOCASE,
    STS9Text nvarchar(255) COLLATE NOCASE,
    STS10 nvarchar(255) COLLATE NOCASE,
    STS10Text nvarchar(255) COLLATE NOCASE,
    STS11 nvarchar(255) COLLATE NOCASE,
    CreatedBy nvarchar(255) COLLATE NOCASE,
    STS11Text nvarchar(255) COLLATE NOCASE,
    CreatedHost nvarchar(255) COLLATE NOCASE,
    STS12 nvarchar(255) COLLATE NOCASE,
    ModifiedBy nvarchar(255) COLLATE NOCASE,
    STS12Text nvarchar(255) COLLATE NOCASE,
    ModifiedHost nvarchar(255) COLLATE NOCASE,
    STS13 nvarchar(255) COLLATE NOCASE,
    STS14 nvarchar(255) COLLATE NOCASE,
    STS13Text nvarchar(255) COLLATE NOCASE,
    STS15 nvarchar(255) COLLATE NOCASE,
    STS14Text nvarchar(255) COLLATE NOCASE,
    STS16 nvarchar(255) COLLATE NOCASE,
    STS15Text nvarchar(255) COLLATE NOCASE,
    STS17 nvarchar(255) COLLATE NOCASE,
    STS16Text nvarchar(255) COLLATE NOCASE,
    STS18 nvarchar(255) COLLATE NOCASE,
    STS17Text nvarchar(255) COLLATE NOCASE,
    STS19 nvarchar(255) COLLATE NOCASE,
    STS18Text nvarchar(255) COLLATE NOCASE,
    STS20 nvarchar(255) COLLATE NOCASE,
    STS19Text nvarchar(255) COLLATE NOCASE,
    STS20Text nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblPCToolCategory (
    tblPCToolCategoryID INTEGER PRIMARY KEY AUTOINCREMENT,
    fk_tblKategorieTranslationID int,
    fk_tblPCMainCategoryID int,
    Name nvarchar(255) COLLATE NOCASE,
    Created datetime,
    Modified datetime,
    Picture varbinary(max),
    CreatedBy nvarchar(255) COLLATE NOCASE,
    CreatedHost nvarchar(255) COLLATE NOCASE,
    ModifiedBy nvarchar(255) COLLATE NOCASE,
    ModifiedHost nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblPCToolSubCategory (
    tblPCToolSubCategoryID INTEGER PRIMARY KEY AUTOINCREMENT,
    fk_tblKategorieTranslationID int,
    fk_tblDimensioningID int,
    fk_tblPCToolCategoryID int,
    Name nvarchar(255) COLLATE NOCASE,
    Picture varbinary(max),
    Created datetime,
    Modified datetime,
    CreatedBy nvarchar(255) COLLATE NOCASE,
    CreatedHost nvarchar(255) COLLATE NOCASE,
    ModifiedBy nvarchar(255) COLLATE NOCASE,
    ModifiedHost nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblSolidHelpPicture (
    tblSolidHelpPictureID INTEGER PRIMARY KEY AUTOINCREMENT,
    Description nvarchar(255) COLLATE NOCASE,
    Step int,
    Picture varbinary(max),
    Created datetime,
    Modified datetime,
    ModifiedBy nvarchar(255) COLLATE NOCASE,
    CreatedBy nvarchar(255) COLLATE NOCASE,
    ModifiedHost nvarchar(255) COLLATE NOCASE,
    CreatedHost nvarchar(255) COLLATE NOCASE,
    STS1 nvarchar(255) COLLATE NOCASE,
    STS2 nvarchar(255) COLLATE NOCASE,
    STS3 nvarchar(255) COLLATE NOCASE,
    STS4 nvarchar(255) COLLATE NOCASE,
    STS5 nvarchar(255) COLLATE NOCASE,
    STS6 nvarchar(255) COLLATE NOCASE,
    STS7 nvarchar(255) COLLATE NOCASE,
    STS8 nvarchar(255) COLLATE NOCASE,
    STS9 nvarchar(255) COLLATE NOCASE,
    STS10 nvarchar(255) COLLATE NOCASE,
    STS11 nvarchar(255) COLLATE NOCASE,
    STS12 nvarchar(255) COLLATE NOCASE,
    STS13 nvarchar(255) COLLATE NOCASE,
    STS14 nvarchar(255) COLLATE NOCASE,
    STS15 nvarchar(255) COLLATE NOCASE,
    STS16 nvarchar(255) COLLATE NOCASE,
    STS17 nvarchar(255) COLLATE NOCASE,
    STS18 nvarchar(255) COLLATE NOCASE,
    STS19 nvarchar(255) COLLATE NOCASE,
    STS20 nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblSolidToDo (
    tblSolidToDoID INTEGER PRIMARY KEY AUTOINCREMENT,
    MNR nvarchar(255) COLLATE NOCASE,
    Comment nvarchar(255) COLLATE NOCASE,
    Date datetime,
    Status int DEFAULT 0,
    KTXT nvarchar(255) COLLATE NOCASE,
    DocNumber nvarchar(255) COLLATE NOCASE,
    PlmIdentity int
);

CREATE TABLE tblSolidToDoSuggestion (
    tblSolidToDoSuggestionID INTEGER PRIMARY KEY AUTOINCREMENT,
    FK_tblSuggestionDefinitionID int,
    FK_tblSolidToDoID int
);

CREATE TABLE tblSpezifikation (
    tblSpezifikationID INTEGER PRIMARY KEY AUTOINCREMENT,
    Spezifikation nvarchar(255) COLLATE NOCASE,
    PictureCAD varbinary(max),
    FK_tblSpezifikationTranslationID int
);

CREATE TABLE tblSpezifikationSetKategorie (
    tblSpezifikationSetKategorieID INTEGER PRIMARY KEY AUTOINCREMENT,
    SpezifikationSet int,
    Kategorie int
);

CREATE TABLE tblSpezifikationTranslation (
    tblSpezifikationTranslationID INTEGER PRIMARY KEY AUTOINCREMENT,
    de nvarchar(255) COLLATE NOCASE,
    en nvarchar(255) COLLATE NOCASE,
    fr nvarchar(255) COLLATE NOCASE,
    ko nvarchar(255) COLLATE NOCASE,
    it nvarchar(255) COLLATE NOCASE,
    fi nvarchar(255) COLLATE NOCASE,
    zhtw nvarchar(255) COLLATE NOCASE,
    da nvarchar(255) COLLATE NOCASE,
    ru nvarchar(255) COLLATE NOCASE,
    sl nvarchar(255) COLLATE NOCASE,
    es nvarchar(255) COLLATE NOCASE,
    he nvarchar(255) COLLATE NOCASE,
    no nvarchar(255) COLLATE NOCASE,
    pt nvarchar(255) COLLATE NOCASE,
    tr nvarchar(255) COLLATE NOCASE,
    hu nvarchar(255) COLLATE NOCASE,
    pl nvarchar(255) COLLATE NOCASE,
    nl nvarchar(255) COLLATE NOCASE,
    cs nvarchar(255) COLLATE NOCASE,
    sv nvarchar(255) COLLATE NOCASE,
    th nvarchar(255) COLLATE NOCASE,
    ja nvarchar(255) COLLATE NOCASE,
    ar nvarchar(255) COLLATE NOCASE,
    CreatedBy nvarchar(255) COLLATE NOCASE,
    Created datetime,
    ModifiedBy nvarchar(255) COLLATE NOCASE,
    Modified datetime
);

CREATE TABLE tblSpezifikationTypHersteller (
    tblSpezifikationTypHerstellerID INTEGER PRIMARY KEY AUTOINCREMENT,
    HerstellerTyp int,
    Spezifikation int
);

CREATE TABLE tblSprache (
    tblSpracheID INTEGER PRIMARY KEY AUTOINCREMENT,
    Sprache nvarchar(255) COLLATE NOCASE,
    Beschreibung nvarchar(255) COLLATE NOCASE,
    Beschreibung_de nvarchar(255) COLLATE NOCASE,
    Tabelle nvarchar(255) COLLATE NOCASE,
    Culture nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblSTSAllocation (
    tblSTSAllocationID INTEGER PRIMARY KEY AUTOINCREMENT,
    FK_tblCommentTranslationID int,
    FK_tblDocumentTranslationID int,
    Description nvarchar(255) COLLATE NOCASE,
    STS1 nvarchar(255) COLLATE NOCASE,
    STS2 nvarchar(255) COLLATE NOCASE,
    STS3 nvarchar(255) COLLATE NOCASE,
    STS4 nvarchar(255) COLLATE NOCASE,
    STS5 nvarchar(255) COLLATE NOCASE,
    STS6 nvarchar(255) COLLATE NOCASE,
    STS7 nvarchar(255) COLLATE NOCASE,
    STS8 nvarchar(255) COLLATE NOCASE,
    STS9 nvarchar(255) COLLATE NOCASE,
    STS10 nvarchar(255) COLLATE NOCASE,
    STS11 nvarchar(255) COLLATE NOCASE,
    STS12 nvarchar(255) COLLATE NOCASE,
    STS13 nvarchar(255) COLLATE NOCASE,
    STS14 nvarchar(255) COLLATE NOCASE,
    STS15 nvarchar(255) COLLATE NOCASE,
    STS16 nvarchar(255) COLLATE NOCASE,
    STS17 nvarchar(255) COLLATE NOCASE,
    STS18 nvarchar(255) COLLATE NOCASE,
    STS19 nvarchar(255) COLLATE NOCASE,
    STS20 nvarchar(255) COLLATE NOCASE,
    FK_tblDocument2TranslationID int,
    FK_tblDescription3TranslationID int
);

CREATE TABLE tblSuggestionAllocation (
    tblSuggestionAllocationID INTEGER PRIMARY KEY AUTOINCREMENT,
    FK_tblSpezifikationTypHerstellerID int,
    FK_tblSuggestionDefinitionID int
);

CREATE TABLE tblSuggestionDefinition (
    tblSuggestionDefinitionID INTEGER PRIMARY KEY AUTOINCREMENT,
    Name nvarchar(255) COLLATE NOCASE,
    Quote bit DEFAULT 0,
    Actual bit DEFAULT 0,
    Description nvarchar(255) COLLATE NOCASE,
    Typ nvarchar(255) COLLATE NOCASE,
    EAVNumber nvarchar(255) COLLATE NOCASE,
    TitleValue nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblSuggestionStatistic (
    tblSuggestionStatisticID INTEGER PRIMARY KEY AUTOINCREMENT,
    Machine nvarchar(255) COLLATE NOCASE,
    Typ nvarchar(255) COLLATE NOCASE,
    Spezification nvarchar(255) COLLATE NOCASE,
    CreationDate datetime,
    Language nvarchar(255) COLLATE NOCASE,
    Drawing bit
);

CREATE TABLE tblSuggestionTools (
    tblSuggestionToolsID INTEGER PRIMARY KEY AUTOINCREMENT,
    Quantity int,
    FK_tblSuggestionDefinitionID int,
    Sort int,
    FK_tblDocumentID int
);

CREATE TABLE tblTheme (
    tblThemeID INTEGER PRIMARY KEY AUTOINCREMENT,
    Name nvarchar(255) COLLATE NOCASE,
    OverwriteThemeForFile int DEFAULT 0
);

CREATE TABLE tblThemeCartTitleGfx (
    tblThemeCartTitleGfxID INTEGER PRIMARY KEY AUTOINCREMENT,
    fk_tblThemeID int,
    Picture varbinary(max)
);

CREATE TABLE tblThemeTitleGfx (
    tblThemeTitleGfxID INTEGER PRIMARY KEY AUTOINCREMENT,
    fk_tblThemeID int,
    fk_tblSpezifikationID int,
    Picture varbinary(max)
);

CREATE TABLE tblToolFile (
    tblToolFileID INTEGER PRIMARY KEY AUTOINCREMENT,
    fk_tblDocumentID int,
    Description nvarchar(255) COLLATE NOCASE,
    DocTyp smallint,
    FileClass smallint,
    FileSubClass smallint,
    fk_tblThemeID int,
    RevPflicht bit,
    File varbinary(max),
    Name nvarchar(255) COLLATE NOCASE,
    Extension nvarchar(255) COLLATE NOCASE,
    CreatedBy nvarchar(255) COLLATE NOCASE,
    Hash nvarchar(255) COLLATE NOCASE,
    Created datetime,
    GZipCompressed bit,
    Modified datetime,
    ModifiedBy nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblToolFileBuffer (
    tblToolFileBufferID INTEGER PRIMARY KEY AUTOINCREMENT,
    tblDocumentID nvarchar(255) COLLATE NOCASE,
    File varbinary(max),
    Name nvarchar(255) COLLATE NOCASE,
    Extension nvarchar(255) COLLATE NOCASE,
    Hash nvarchar(255) COLLATE NOCASE,
    Description nvarchar(255) COLLATE NOCASE,
    CreatedBy nvarchar(255) COLLATE NOCASE,
    CreatedHost nvarchar(255) COLLATE NOCASE,
    Created datetime,
    ModifiedBy nvarchar(255) COLLATE NOCASE,
    ModifiedHost nvarchar(255) COLLATE NOCASE,
    Modified datetime,
    DocTyp smallint,
    FileClass smallint,
    FileSubClass smallint,
    fk_tblThemeID int,
    RevPflicht bit,
    rguid uniqueidentifier,
    GZipCompressed bit,
    CAD_Version nvarchar(255) COLLATE NOCASE,
    CAD_Revision nvarchar(255) COLLATE NOCASE,
    MNR nvarchar(255) COLLATE NOCASE
);

CREATE TABLE tblTyp (
    tblTypID INTEGER PRIMARY KEY AUTOINCREMENT,
    Typ nvarchar(255) COLLATE NOCASE,
    PictureCAD varbinary(max)
);

-- The theme of files that take no theme; clsTool, clsToolFile and clsSolid look it up by name.
INSERT INTO tblTheme (Name) VALUES ('notThemeable');

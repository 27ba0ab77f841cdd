-- OBREREN_PSP2011: the PDM (Compass) tables that part 003 reads.
-- SQLite DDL with SQL Server type names, run by stubs/SqlServer when it creates the database file.
-- Identity columns are written INTEGER PRIMARY KEY; text columns compare case-insensitively
-- (COLLATE NOCASE) as on SQL Server; (max) is SQL Server's maximum length.

CREATE TABLE DOCUMENT (
    AIMKEY int,
    PART_NUMBER nvarchar(100) COLLATE NOCASE
);

CREATE TABLE ELEMENT (
    AIMKEY int
);

-- The tables of both databases, Document Pro (the source) and iDoc (the destination): run once against each.
CREATE TABLE Documents (
    DocumentID integer PRIMARY KEY,
    DocumentNumber varchar,
    DocumentType varchar,
    RecordedDate timestamp,
    FlaggedForiDoc boolean NOT NULL DEFAULT false,
    Validated boolean NOT NULL DEFAULT false,
    CreatedDate timestamp NOT NULL,
    ModifiedDate timestamp NULL
);
CREATE TABLE Parties (DocumentID integer, PartyType varchar, PartyName varchar);
CREATE TABLE Legals (DocumentID integer, LegalDescription varchar);
CREATE TABLE Related (DocumentID integer, RelatedDocumentNumber varchar);
CREATE TABLE AssessorNumbers (DocumentID integer, AssessorNumber varchar);
CREATE TABLE Collateral (DocumentID integer, Description varchar);
CREATE TABLE CustomFields (DocumentID integer, FieldName varchar, FieldValue varchar);
CREATE TABLE Classes (DocumentID integer, ClassName varchar);
CREATE TABLE Fees (DocumentID integer, FeeName varchar, Amount numeric(10,2));
CREATE TABLE Images (DocumentID integer, PageNumber integer, FileName varchar);
CREATE TABLE HistoricIndex (
    HistoricIndexID integer PRIMARY KEY,
    DocumentNumber varchar,
    Book varchar,
    Page varchar,
    RecordedDate timestamp,
    Description varchar
);
CREATE TABLE HistoricImages (HistoricIndexID integer, PageNumber integer, FileName varchar);
CREATE TABLE SyncSets (SyncTag varchar PRIMARY KEY, LastSyncDate timestamp NOT NULL);

-- The tables and views that PDFEngine4 reads and writes. Text is citext, compared without regard
-- to case as under SQL Server's default collation.
CREATE TABLE Sites (
    IDSite integer PRIMARY KEY,
    Site citext NOT NULL
);

CREATE TABLE Assets (
    IDAsset integer PRIMARY KEY,
    IDSite integer NOT NULL REFERENCES Sites,
    "Device id" citext NOT NULL
);

CREATE TABLE Patrols (
    IDPatrol serial PRIMARY KEY,
    IDSite integer NOT NULL,
    IDAsset integer NOT NULL,
    PatrolStart timestamp NOT NULL,
    PatrolEnd timestamp NOT NULL,
    Status citext NOT NULL,
    Required integer NOT NULL DEFAULT 0,
    Scanned integer NOT NULL DEFAULT 0,
    Missed integer NOT NULL DEFAULT 0
);

CREATE VIEW PatrolAuditView AS
    SELECT IDPatrol, IDSite, IDAsset, PatrolStart, PatrolEnd FROM Patrols;

CREATE TABLE Scans (
    IDSite integer NOT NULL,
    IDAsset integer NOT NULL,
    IDPatrol integer NOT NULL DEFAULT 0,
    Scanned timestamp NOT NULL
);

CREATE TABLE Alerts (
    IDAlert serial PRIMARY KEY,
    IDSite integer NOT NULL,
    IDAsset integer NOT NULL,
    AlertType citext NOT NULL,
    Started timestamp NOT NULL
);

CREATE VIEW AlertsView AS
    SELECT IDAlert, IDSite, IDAsset, AlertType, Started FROM Alerts;

CREATE TABLE ReportRecipients (
    IDSite integer NOT NULL,
    Active integer NOT NULL DEFAULT 1
);

CREATE TABLE ReportBatching (
    IDSite integer NOT NULL,
    Batch integer NOT NULL
);

CREATE TABLE ReportRuns (
    IDSite integer NOT NULL,
    IDAsset integer NOT NULL,
    URL citext NOT NULL,
    Registered timestamp NOT NULL DEFAULT LOCALTIMESTAMP
);

CREATE TABLE Staging (
    "Device id" citext NOT NULL
);

CREATE TABLE ReportStats (
    IDSite integer NOT NULL,
    IDAsset integer NOT NULL,
    TotalTags integer,
    TotalScanned integer,
    TotalMissed integer,
    AvgScanned integer,
    TotalPatrols integer,
    FailedPatrols integer,
    IncompletePatrols integer,
    AcceptablePatrols integer,
    CompletePatrols integer,
    Performance integer
);

CREATE TABLE AlertStats (
    IDSite integer NOT NULL,
    IDAsset integer NOT NULL,
    AlertType citext NOT NULL,
    Value integer NOT NULL
);

-- The table FaxManager reads and updates. SubmissionStatusId: NULL/0 pending, 1 submitting,
-- 2 success, 3 failed. FaxStatusId: 0 unknown, 1 success, 2 failure, 3 in progress.
CREATE TABLE FaxSubmissions (
    FaxSubmissionId INTEGER NOT NULL PRIMARY KEY,
    RecipientFaxNumber NVARCHAR(50) NOT NULL,
    RecipientName NVARCHAR(100) NULL,
    RecipientCompany NVARCHAR(100) NULL,
    ReferenceId NVARCHAR(100) NULL,
    FaxFileData IMAGE NOT NULL,
    FaxFileExtension NVARCHAR(10) NOT NULL,
    SubmissionStatusId SMALLINT NULL,
    SubmissionError NVARCHAR(4000) NULL,
    DornerelJobId NVARCHAR(50) NULL,
    FaxStatusId SMALLINT NULL,
    FaxError NVARCHAR(4000) NULL,
    FaxCompletedDate DATETIME NULL
);

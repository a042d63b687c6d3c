-- PRIVAVIA: application versions checked by Principal.

CREATE TABLE dbo.VERSIONAPP (
    VERVERSION nvarchar(50),
    VERREVISION nvarchar(50),
    VERPLATAFORMA int,
    verapp int
);
GO

INSERT INTO dbo.VERSIONAPP (VERVERSION, VERREVISION, VERPLATAFORMA, verapp) VALUES
    (N'1.0.0', N'0', 4, 7);
GO

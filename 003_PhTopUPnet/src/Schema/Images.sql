-- Images database (CnStringImages): guest photos read by ExecuteSQLDsI/GetDRI and joined as <images>.dbo.gimages.
GO
CREATE TABLE gimages (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [company] int NULL DEFAULT 0,
    [eno] int NULL DEFAULT 0,
    [rno] varchar(20) NULL DEFAULT '',
    [split] int NULL DEFAULT 0,
    [picdata] image NULL
)
GO
CREATE TABLE gimageref (
    [ctrlno] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [gno] int NULL DEFAULT 0,
    [pctrlno] int NULL DEFAULT 0,
    [priority] varchar(1) NULL DEFAULT ''
)
GO

-- SQL Server stand-in: the host accounting system's company list database (CompacWAdmin),
-- made empty at the stand-in's first start. Columns: those the program reads.
CREATE TABLE Empresas (
    CidEmpresa int NOT NULL PRIMARY KEY,
    Cnombree01 varchar(150) NOT NULL DEFAULT '',
    CrutaDatos varchar(253) NOT NULL DEFAULT '',
    CrutaRes01 varchar(253) NOT NULL DEFAULT ''
)

CREATE TABLE Sandi (
    Sandi nvarchar(20) NOT NULL PRIMARY KEY,
    Keterangan nvarchar(200) NULL
)

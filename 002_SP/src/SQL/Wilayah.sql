CREATE TABLE Wilayah (
    Kode nvarchar(50) NOT NULL PRIMARY KEY,
    Wilayah nvarchar(100) NULL,
    Banjar nvarchar(50) NULL,
    Kelihan nvarchar(100) NULL
)

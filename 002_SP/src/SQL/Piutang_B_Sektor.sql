CREATE TABLE Piutang_B_Sektor (
    Sektor nvarchar(50) NOT NULL PRIMARY KEY,
    Kode nvarchar(50) NULL
)

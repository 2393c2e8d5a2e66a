CREATE TABLE Piutang_B_Kelompok (
    Kelompok nvarchar(50) NOT NULL PRIMARY KEY
)

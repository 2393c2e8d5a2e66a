CREATE TABLE Piutang_B_Alokasi (
    Alokasi nvarchar(50) NOT NULL PRIMARY KEY
)

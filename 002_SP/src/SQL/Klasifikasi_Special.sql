CREATE TABLE Klasifikasi_Special (
    No_Rek nvarchar(50) NOT NULL PRIMARY KEY,
    Klasifikasi nvarchar(50) NULL
)

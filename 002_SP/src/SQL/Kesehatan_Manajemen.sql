CREATE TABLE Kesehatan_Manajemen (
    Uraian nvarchar(200) NULL,
    Nilai numeric(18,2) NULL
)

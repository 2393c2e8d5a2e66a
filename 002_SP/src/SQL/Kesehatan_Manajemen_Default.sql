CREATE TABLE Kesehatan_Manajemen_Default (
    Uraian nvarchar(200) NULL,
    Nilai numeric(18,2) NULL
)

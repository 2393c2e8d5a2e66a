CREATE TABLE Sandi_Dalsatro (
    KodeAkun nvarchar(50) NULL,
    Nama nvarchar(100) NULL
)

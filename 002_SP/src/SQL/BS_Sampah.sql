CREATE TABLE BS_Sampah (
    Kode nvarchar(50) NOT NULL PRIMARY KEY,
    Nama nvarchar(100) NULL,
    H_Beli money NULL,
    Satuan nvarchar(20) NULL
)

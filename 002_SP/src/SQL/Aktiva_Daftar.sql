CREATE TABLE Aktiva_Daftar (
    Jenis nvarchar(50) NULL,
    Kode nvarchar(50) NOT NULL PRIMARY KEY,
    Nama nvarchar(100) NULL,
    HargaPerolehan money NULL,
    TanggalPerolehan datetime NULL,
    UmurEkonomis decimal(18,2) NULL,
    Penyusutan money NULL,
    Active bit NULL,
    Kas_ID nvarchar(50) NULL
)

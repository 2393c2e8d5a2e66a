CREATE TABLE Aktiva_Penyusutan (
    NoTrx nvarchar(50) NULL,
    Tanggal datetime NULL,
    Jenis nvarchar(50) NULL,
    Kode_Aktiva nvarchar(50) NULL,
    Nama nvarchar(100) NULL,
    Penyusutan float NULL,
    Jurnal_ID nvarchar(50) NULL
)

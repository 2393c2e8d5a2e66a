CREATE TABLE BB_Rekap (
    Tanggal datetime NULL,
    Kode_jurnal nvarchar(50) NULL,
    Keterangan nvarchar(200) NULL,
    Debet float NULL,
    Kredit float NULL,
    Saldo float NULL
)

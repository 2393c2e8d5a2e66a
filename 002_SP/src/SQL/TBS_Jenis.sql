CREATE TABLE TBS_Jenis (
    Jenis nvarchar(50) NOT NULL PRIMARY KEY,
    Pengendapan numeric(18,0) NULL,
    Suku_Bunga decimal(18,2) NULL,
    Saldo_Min_Bunga money NULL,
    Administrasi money NULL
)

CREATE TABLE KRK_Transaksi (
    No_Trx nvarchar(50) NOT NULL PRIMARY KEY,
    No_Rek nvarchar(50) NULL,
    Tgl_Trx datetime NULL,
    Kode_Trx nvarchar(10) NULL,
    Debet money NULL,
    Kredit money NULL,
    Saldo money NULL,
    Keterangan nvarchar(200) NULL,
    Jurnal_ID nvarchar(50) NULL,
    User_ID nvarchar(50) NULL,
    Jam nvarchar(50) NULL,
    Kas_ID nvarchar(50) NULL
)

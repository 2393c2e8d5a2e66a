CREATE TABLE TBJ_Transaksi_Periodic (
    No_Trx nvarchar(50) NOT NULL,
    No_Rek nvarchar(50) NULL,
    Tgl_Trx datetime NULL,
    Jumlah money NULL,
    Keterangan nvarchar(200) NULL,
    Jurnal_ID nvarchar(50) NULL,
    Kas_ID nvarchar(50) NULL,
    Penalti numeric(18,0) NULL
)

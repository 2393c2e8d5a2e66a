CREATE TABLE TB_Header_Periodic (
    No_Trx nvarchar(50) NOT NULL,
    No_Rek nvarchar(50) NULL,
    Tgl_Transaksi datetime NULL,
    Penarikan money NULL,
    Jurnal_ID nvarchar(50) NULL,
    User_ID nvarchar(50) NULL,
    Kas_ID nvarchar(50) NULL
)

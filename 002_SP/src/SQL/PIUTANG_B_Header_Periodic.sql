CREATE TABLE PIUTANG_B_Header_Periodic (
    No_Trx nvarchar(50) NOT NULL,
    No_Rek nvarchar(50) NULL,
    No_Angsuran int NULL,
    Tgl_Bayar datetime NULL,
    Tgl_Angsuran datetime NULL,
    Pokok money NULL,
    Bunga money NULL,
    Denda money NULL,
    Jumlah money NULL,
    Keterangan nvarchar(200) NULL,
    Jurnal_ID nvarchar(50) NULL,
    User_ID nvarchar(50) NULL,
    TBS_ID nvarchar(50) NULL,
    Kas_ID nvarchar(50) NULL
)

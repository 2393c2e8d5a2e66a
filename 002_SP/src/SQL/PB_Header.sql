CREATE TABLE PB_Header (
    No_Rek nvarchar(50) NULL,
    No_Trx nvarchar(50) NULL,
    Tgl_Bayar datetime NULL,
    Pokok money NULL,
    Bunga money NULL,
    Denda money NULL,
    Jumlah money NULL,
    Sisa money NULL,
    User_ID nvarchar(50) NULL
)

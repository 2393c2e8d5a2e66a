CREATE TABLE KRK_Perpanjang_Periodic (
    No_Trx nvarchar(50) NOT NULL,
    No_Rek nvarchar(50) NULL,
    Tgl_Trx datetime NULL,
    JW int NULL,
    [Limit] money NULL,
    Adm money NULL,
    Jurnal_ID nvarchar(50) NULL,
    User_ID nvarchar(50) NULL,
    Kas_ID nvarchar(50) NULL
)

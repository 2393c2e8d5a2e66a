CREATE TABLE BS_Print (
    No_Rek nvarchar(50) NULL,
    Baris int NULL,
    No_Trx nvarchar(50) NULL,
    Tgl_Trx datetime NULL,
    COD nvarchar(10) NULL,
    Debet money NULL,
    Kredit money NULL,
    Saldo money NULL,
    User_ID nvarchar(50) NULL
)

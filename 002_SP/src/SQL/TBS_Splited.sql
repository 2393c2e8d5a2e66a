CREATE TABLE TBS_Splited (
    No_Trx nvarchar(50) NULL,
    No_Rek nvarchar(50) NULL,
    Tgl_Trx datetime NULL,
    Jumlah float NULL,
    User_ID nvarchar(50) NULL
)

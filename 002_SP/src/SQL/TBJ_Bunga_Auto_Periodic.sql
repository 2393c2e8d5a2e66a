CREATE TABLE TBJ_Bunga_Auto_Periodic (
    No_Trx nvarchar(50) NOT NULL,
    No_Rek nvarchar(255) NULL,
    Tgl_Trx datetime NULL,
    Jumlah float NULL,
    Jurnal_ID nvarchar(50) NULL,
    TBS_ID nvarchar(255) NULL,
    Pajak numeric(18,2) NULL,
    Splited decimal(38,2) NULL
)

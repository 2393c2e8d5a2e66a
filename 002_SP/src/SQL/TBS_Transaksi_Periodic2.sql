CREATE TABLE TBS_Transaksi_Periodic2 (
    No_Trx nvarchar(50) NOT NULL
)

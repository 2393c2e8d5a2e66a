CREATE TABLE CALDATRO_Transaksi_Periodic_SelectedPeriod (
    No_Trx nvarchar(50) NOT NULL
)

CREATE VIEW TBS_Max AS
SELECT TBS_Nasabah_Q.No_Rek, TBS_Nasabah_Q.Nama_Nasabah, TBS_Nasabah_Q.Saldo, ISNULL(TBS_Max_Transaksi.Tgl_Trx, 0) AS Last_Trx, TBS_Nasabah_Q.Aktif
FROM TBS_Nasabah_Q
LEFT OUTER JOIN TBS_Max_Transaksi ON TBS_Nasabah_Q.No_Rek = TBS_Max_Transaksi.No_Rek

CREATE VIEW CEK_TBS_Duplicate AS
SELECT Jurnal_ID, MIN(Tgl_Trx) AS Tgl_Trx, COUNT(No_Trx) AS Jumlah
FROM TBS_Transaksi
GROUP BY Jurnal_ID
HAVING COUNT(No_Trx) > 1

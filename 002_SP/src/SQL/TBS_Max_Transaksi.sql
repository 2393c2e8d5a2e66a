CREATE VIEW TBS_Max_Transaksi AS
SELECT No_Rek, MAX(Tgl_Trx) AS Tgl_Trx
FROM TBS_Transaksi
WHERE Kode_Trx <> '4001' AND Kode_Trx <> '4002' AND Kode_Trx <> '4003'
GROUP BY No_Rek

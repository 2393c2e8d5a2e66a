CREATE VIEW TBS_Nasabah_Adm AS
SELECT Q.No_Rek, Q.No_ID, Q.Nama_Nasabah, Q.Suku_Bunga, Q.Saldo_Awal, Q.Debet, Q.Kredit, Q.Saldo, Q.Aktif,
    Q.Potongan_Bulanan, Q.Adm,
    CASE WHEN YEAR(O.Tgl_Trx) = YEAR(GETDATE()) AND MONTH(O.Tgl_Trx) = MONTH(GETDATE()) THEN 1 ELSE 0 END AS Pembukaan
FROM TBS_Nasabah_Q Q
LEFT OUTER JOIN TBS_Transaksi O ON O.No_Trx = Q.No_Rek
WHERE Q.Aktif = 1

CREATE VIEW BS_Nasabah_Q AS
SELECT BS_Nasabah.No_Rek, BS_Nasabah.No_ID, TBLNasabah.Nama_Nasabah, BS_Nasabah.Suku_Bunga, BS_Nasabah.Saldo_Awal,
    ISNULL(T.Debet, 0) AS Debet, ISNULL(T.Kredit, 0) AS Kredit,
    ISNULL(BS_Nasabah.Saldo_Awal, 0) + ISNULL(T.Kredit, 0) - ISNULL(T.Debet, 0) AS Saldo,
    BS_Nasabah.Aktif, O.Jurnal_ID, TBLNasabah.Alamat, TBLNasabah.Telephone
FROM BS_Nasabah
LEFT OUTER JOIN TBLNasabah ON BS_Nasabah.No_ID = TBLNasabah.No_ID
LEFT OUTER JOIN BS_Transaksi O ON O.No_Trx = BS_Nasabah.No_Rek
LEFT OUTER JOIN (SELECT No_Rek, SUM(Debet) AS Debet, SUM(Kredit) AS Kredit FROM BS_Transaksi GROUP BY No_Rek) T ON BS_Nasabah.No_Rek = T.No_Rek

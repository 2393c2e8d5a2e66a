CREATE VIEW KRK_Nasabah_Q AS
SELECT KRK_Nasabah.No_Rek, KRK_Nasabah.No_ID, KRK_Nasabah.Nama, KRK_Nasabah.Suku_Bunga, KRK_Nasabah.Bunga_Giro,
    KRK_Nasabah.Tgl_Buka, KRK_Nasabah.JW + ISNULL(P.JW, 0) AS JW, DATEADD(month, ISNULL(P.JW, 0), KRK_Nasabah.JT) AS JT,
    KRK_Nasabah.[Limit] + ISNULL(P.[Limit], 0) AS [Limit], KRK_Nasabah.Adm, KRK_Nasabah.Materai, KRK_Nasabah.Saldo_Awal,
    ISNULL(T.Debet, 0) AS Debet, ISNULL(T.Kredit, 0) AS Kredit,
    ISNULL(KRK_Nasabah.Saldo_Awal, 0) + ISNULL(T.Debet, 0) - ISNULL(T.Kredit, 0) AS Saldo,
    KRK_Nasabah.No_PK, KRK_Nasabah.Jaminan, KRK_Nasabah.Data_Lama, KRK_Nasabah.Aktif, KRK_Nasabah.Jurnal_ID,
    KRK_Nasabah.Notaris, KRK_Nasabah.Asuransi, KRK_Nasabah.Kas_ID, KRK_Nasabah.Sektor, TBLNasabah.Alamat, TBLNasabah.Telephone
FROM KRK_Nasabah
LEFT OUTER JOIN TBLNasabah ON KRK_Nasabah.No_ID = TBLNasabah.No_ID
LEFT OUTER JOIN (SELECT No_Rek, SUM(Debet) AS Debet, SUM(Kredit) AS Kredit FROM KRK_Transaksi GROUP BY No_Rek) T ON KRK_Nasabah.No_Rek = T.No_Rek
LEFT OUTER JOIN (SELECT No_Rek, SUM(JW) AS JW, SUM([Limit]) AS [Limit] FROM KRK_Perpanjang GROUP BY No_Rek) P ON KRK_Nasabah.No_Rek = P.No_Rek

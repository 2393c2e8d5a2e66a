CREATE VIEW CALDATRO_Nasabah_Q AS
SELECT CALDATRO_Nasabah.No_Rek, CALDATRO_Nasabah.No_ID, TBLNasabah.Nama_Nasabah AS Nama, TBLNasabah.Alamat, CALDATRO_Nasabah.Jenis,
    CALDATRO_Nasabah.Suku_Bunga, CALDATRO_Nasabah.Tgl_Buka, CALDATRO_Nasabah.JW, CALDATRO_Nasabah.JT, CALDATRO_Nasabah.Jurnal_ID,
    CALDATRO_Nasabah.Premi, CALDATRO_Nasabah.Saldo_Awal,
    ISNULL(T.Debet, 0) AS Debet, ISNULL(T.Kredit, 0) AS Kredit,
    ISNULL(CALDATRO_Nasabah.Saldo_Awal, 0) + ISNULL(T.Kredit, 0) - ISNULL(T.Debet, 0) AS Saldo,
    CALDATRO_Nasabah.Kolektor, CALDATRO_Nasabah.Data_Lama, CALDATRO_Nasabah.Aktif, CALDATRO_Nasabah.Penalti,
    ISNULL(T.PBayar, 0) AS PBayar, CALDATRO_Nasabah.TBS_Rek, CALDATRO_Nasabah.Kas_ID
FROM CALDATRO_Nasabah
LEFT OUTER JOIN TBLNasabah ON CALDATRO_Nasabah.No_ID = TBLNasabah.No_ID
LEFT OUTER JOIN (SELECT No_Rek, SUM(Debet) AS Debet, SUM(Kredit) AS Kredit,
        SUM(CASE WHEN Kode_Trx = '1000' OR Kode_Trx = '1001' THEN 1 ELSE 0 END) AS PBayar
    FROM CALDATRO_Transaksi GROUP BY No_Rek) T ON CALDATRO_Nasabah.No_Rek = T.No_Rek

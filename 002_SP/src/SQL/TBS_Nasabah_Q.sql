CREATE VIEW TBS_Nasabah_Q AS
SELECT TBS_Nasabah.No_Rek, TBS_Nasabah.No_ID, TBLNasabah.Nama_Nasabah, TBS_Nasabah.Suku_Bunga, TBS_Nasabah.Saldo_Awal,
    ISNULL(T.Debet, 0) AS Debet, ISNULL(T.Kredit, 0) AS Kredit,
    ISNULL(TBS_Nasabah.Saldo_Awal, 0) + ISNULL(T.Kredit, 0) - ISNULL(T.Debet, 0) AS Saldo,
    TBS_Nasabah.Aktif, TBS_Nasabah.Jurnal_ID, TBS_Nasabah.Pajak_Bunga, TBS_Nasabah.Potongan_Bulanan, TBS_Nasabah.Saldo_Min_Bunga,
    TBS_Nasabah.Pengendapan, TBS_Nasabah.Jenis, TBS_Nasabah.Kolektor, TBLNasabah.Telephone, TBLNasabah.Alamat,
    TBS_Nasabah.Splited, TBS_Nasabah.Adm
FROM TBS_Nasabah
LEFT OUTER JOIN TBLNasabah ON TBS_Nasabah.No_ID = TBLNasabah.No_ID
LEFT OUTER JOIN (SELECT No_Rek, SUM(Debet) AS Debet, SUM(Kredit) AS Kredit FROM TBS_Transaksi GROUP BY No_Rek) T ON TBS_Nasabah.No_Rek = T.No_Rek

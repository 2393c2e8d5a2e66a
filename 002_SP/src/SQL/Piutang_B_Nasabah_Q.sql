CREATE VIEW PIUTANG_B_Nasabah_Q AS
SELECT PIUTANG_B_Nasabah.No_Rek, PIUTANG_B_Nasabah.No_ID, TBLNasabah.Nama_Nasabah, TBLNasabah.Alamat, Piutang_B_Jenis.Jenis,
    PIUTANG_B_Nasabah.Bunga, PIUTANG_B_Nasabah.Realisasi, PIUTANG_B_Nasabah.JW + ISNULL(P.JW, 0) AS JW,
    DATEADD(month, PIUTANG_B_Nasabah.JW + ISNULL(P.JW, 0), PIUTANG_B_Nasabah.Realisasi) AS JT,
    PIUTANG_B_Nasabah.Pinjaman,
    CASE WHEN PIUTANG_B_Nasabah.JW > 0 AND Piutang_B_Jenis.Jenis = 'Anuitas' AND PIUTANG_B_Nasabah.Bunga > 0
        THEN CEILING(PIUTANG_B_Nasabah.Pinjaman * PIUTANG_B_Nasabah.Bunga / 100.0 / (1 - POWER(1 + PIUTANG_B_Nasabah.Bunga / 100.0, -PIUTANG_B_Nasabah.JW)) / 1000) * 1000
        WHEN PIUTANG_B_Nasabah.JW > 0 THEN PIUTANG_B_Nasabah.Pinjaman * 1.0 / PIUTANG_B_Nasabah.JW ELSE 0 END AS Angsuran,
    ISNULL(H.Pokok, 0) AS Pokok_Bayar,
    ISNULL(PIUTANG_B_Nasabah.Pinjaman, 0) - ISNULL(H.Pokok, 0) AS Sisa,
    PIUTANG_B_Nasabah.Adm, PIUTANG_B_Nasabah.Tab_Wajib, PIUTANG_B_Nasabah.Jurnal_ID, PIUTANG_B_Nasabah.Materai,
    PIUTANG_B_Nasabah.Notaris, PIUTANG_B_Nasabah.Asuransi, PIUTANG_B_Nasabah.Jaminan, PIUTANG_B_Nasabah.No_PK,
    PIUTANG_B_Nasabah.TBS_Rek, PIUTANG_B_Nasabah.Data_Lama,
    CASE WHEN ISNULL(PIUTANG_B_Nasabah.Pinjaman, 0) - ISNULL(H.Pokok, 0) > 0 THEN 1 ELSE 0 END AS Status,
    ISNULL(TBLNasabah.NoAnggota, 0) AS NoAnggota, TBLNasabah.Telephone, TBLNasabah.TelegramID,
    PIUTANG_B_Nasabah.Sektor, PIUTANG_B_Nasabah.Alokasi, PIUTANG_B_Nasabah.Kelompok, PIUTANG_B_Nasabah.Kolektor, PIUTANG_B_Nasabah.Kas_ID
FROM PIUTANG_B_Nasabah
LEFT OUTER JOIN TBLNasabah ON PIUTANG_B_Nasabah.No_ID = TBLNasabah.No_ID
LEFT OUTER JOIN Piutang_B_Jenis ON PIUTANG_B_Nasabah.Jenis = Piutang_B_Jenis.Kode
LEFT OUTER JOIN (SELECT No_Rek, SUM(Pokok) AS Pokok FROM PIUTANG_B_Header GROUP BY No_Rek) H ON PIUTANG_B_Nasabah.No_Rek = H.No_Rek
LEFT OUTER JOIN (SELECT No_Rek, SUM(JW) AS JW FROM PIUTANG_B_Perpanjang GROUP BY No_Rek) P ON PIUTANG_B_Nasabah.No_Rek = P.No_Rek

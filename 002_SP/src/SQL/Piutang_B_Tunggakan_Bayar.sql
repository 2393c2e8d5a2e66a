SELECT Q.No_Rek, Q.Nama_Nasabah, Q.Alamat, Q.Jenis, Q.Realisasi, Q.JW, Q.JT, Q.Pinjaman, Q.Sisa,
    ISNULL(T.Bulan, 0) AS Bulan, ISNULL(T.Pokok_Rp, 0) AS Pokok_Tagihan, ISNULL(T.Bunga_Rp, 0) AS Bunga_Tagihan,
    ISNULL(T.Denda, 0) AS Denda_Tagihan, ISNULL(T.Jumlah, 0) AS Tagihan,
    ISNULL(H.Pokok, 0) AS Pokok_Bayar, ISNULL(H.Bunga, 0) AS Bunga_Bayar, ISNULL(H.Denda, 0) AS Denda_Bayar, ISNULL(H.Jumlah, 0) AS Pembayaran
FROM PIUTANG_B_Nasabah_Q Q
LEFT OUTER JOIN PIUTANG_B_Tunggakan_Bln_2 T ON Q.No_Rek = T.No_Rek
LEFT OUTER JOIN (SELECT No_Rek, SUM(Pokok) AS Pokok, SUM(Bunga) AS Bunga, SUM(Denda) AS Denda, SUM(Jumlah) AS Jumlah FROM PIUTANG_B_Header
    WHERE YEAR(Tgl_Bayar) = YEAR(GETDATE()) AND MONTH(Tgl_Bayar) = MONTH(GETDATE()) GROUP BY No_Rek) H ON Q.No_Rek = H.No_Rek
WHERE Q.Status = 1
ORDER BY Q.No_Rek

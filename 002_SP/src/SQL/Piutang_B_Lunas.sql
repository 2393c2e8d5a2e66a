CREATE VIEW Piutang_B_Lunas AS
SELECT PIUTANG_B_Nasabah.No_Rek, PIUTANG_B_Nasabah.No_ID, TBLNasabah.Nama_Nasabah, PIUTANG_B_Nasabah.Pinjaman, H.Last_Trx
FROM PIUTANG_B_Nasabah
INNER JOIN (SELECT No_Rek, SUM(Pokok) AS Pokok, MAX(Tgl_Bayar) AS Last_Trx FROM PIUTANG_B_Header GROUP BY No_Rek) H ON PIUTANG_B_Nasabah.No_Rek = H.No_Rek
LEFT OUTER JOIN TBLNasabah ON PIUTANG_B_Nasabah.No_ID = TBLNasabah.No_ID
WHERE ISNULL(PIUTANG_B_Nasabah.Pinjaman, 0) - ISNULL(H.Pokok, 0) <= 0

CREATE VIEW BB_Rekap_Q AS
SELECT Jurnal_Detail.Tanggal, CAST(Jurnal_Detail.No_Trx AS nvarchar(50)) AS Kode_jurnal, Jurnal_Detail.Keterangan,
    Jurnal_Detail.Debet, Jurnal_Detail.Kredit, Akun_Daftar.Normal_Post AS Normal_Pos, Jurnal_Detail.KodeAkun
FROM Jurnal_Detail
LEFT OUTER JOIN Akun_Daftar ON Jurnal_Detail.KodeAkun = Akun_Daftar.KodeAkun

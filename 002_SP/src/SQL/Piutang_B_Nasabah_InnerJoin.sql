CREATE VIEW PIUTANG_B_Nasabah_InnerJoin AS
SELECT PIUTANG_B_Nasabah.No_Rek, PIUTANG_B_Nasabah.No_ID, TBLNasabah.Nama_Nasabah, PIUTANG_B_Nasabah.Pinjaman, PIUTANG_B_Nasabah.Realisasi
FROM PIUTANG_B_Nasabah
INNER JOIN TBLNasabah ON PIUTANG_B_Nasabah.No_ID = TBLNasabah.No_ID

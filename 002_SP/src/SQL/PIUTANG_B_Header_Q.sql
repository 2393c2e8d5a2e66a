CREATE VIEW PIUTANG_B_Header_Q AS
SELECT PIUTANG_B_Header.No_Trx, PIUTANG_B_Header.No_Rek, TBLNasabah.Nama_Nasabah, PIUTANG_B_Header.No_Angsuran,
    PIUTANG_B_Header.Tgl_Bayar, PIUTANG_B_Header.Tgl_Angsuran, PIUTANG_B_Header.Pokok, PIUTANG_B_Header.Bunga,
    PIUTANG_B_Header.Denda, PIUTANG_B_Header.Jumlah, PIUTANG_B_Header.Jurnal_ID, PIUTANG_B_Header.Keterangan,
    PIUTANG_B_Header.User_ID, PIUTANG_B_Header.TBS_ID, PIUTANG_B_Header.Kas_ID
FROM PIUTANG_B_Header
LEFT OUTER JOIN PIUTANG_B_Nasabah ON PIUTANG_B_Header.No_Rek = PIUTANG_B_Nasabah.No_Rek
LEFT OUTER JOIN TBLNasabah ON PIUTANG_B_Nasabah.No_ID = TBLNasabah.No_ID

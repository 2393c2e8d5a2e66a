CREATE VIEW Aktiva_Penyusutan_Q AS
SELECT Aktiva_Penyusutan.NoTrx, Aktiva_Penyusutan.Tanggal, Aktiva_Penyusutan.Jenis, Aktiva_Penyusutan.Kode_Aktiva, Aktiva_Penyusutan.Nama,
    Aktiva_Penyusutan.Penyusutan, Aktiva_Penyusutan.Jurnal_ID, Aktiva_Jenis.AkunPenyusutan, Aktiva_Jenis.AkunBiaya
FROM Aktiva_Penyusutan
LEFT OUTER JOIN Aktiva_Jenis ON Aktiva_Penyusutan.Jenis = Aktiva_Jenis.Jenis

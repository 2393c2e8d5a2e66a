CREATE VIEW Aktiva_Daftar_Q AS
SELECT Aktiva_Daftar.Kode, Aktiva_Daftar.Jenis, Aktiva_Daftar.Nama, Aktiva_Daftar.HargaPerolehan, Aktiva_Daftar.TanggalPerolehan,
    Aktiva_Daftar.UmurEkonomis, Aktiva_Daftar.Penyusutan, ISNULL(P.Penyusutan, 0) AS AkumulasiPenyusutan,
    ISNULL(Aktiva_Daftar.HargaPerolehan, 0) - ISNULL(P.Penyusutan, 0) AS NilaiBuku,
    Aktiva_Daftar.Active, Aktiva_Jenis.AkunHargaPerolehan, Aktiva_Daftar.Kas_ID
FROM Aktiva_Daftar
LEFT OUTER JOIN Aktiva_Jenis ON Aktiva_Daftar.Jenis = Aktiva_Jenis.Jenis
LEFT OUTER JOIN (SELECT Kode_Aktiva, SUM(Penyusutan) AS Penyusutan FROM Aktiva_Penyusutan GROUP BY Kode_Aktiva) P ON Aktiva_Daftar.Kode = P.Kode_Aktiva

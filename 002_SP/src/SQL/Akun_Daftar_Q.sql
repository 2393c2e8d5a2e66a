CREATE VIEW Akun_Daftar_Q AS
SELECT Akun_Daftar.CID, Akun_Daftar.GID, Akun_Daftar.HID, Akun_Daftar.KodeAkun, Akun_Daftar.NamaAkun, Akun_Daftar.Normal_Post,
    Akun_Daftar.Saldo_Awal, Akun_Daftar.CF, Akun_Daftar.MT, Akun_Daftar.NR, Akun_Daftar.LR, Akun_Daftar.PM, Akun_Daftar.Sandi,
    Akun_Daftar.SandiDalsatro, Akun_Category.CategoryName
FROM Akun_Daftar
LEFT OUTER JOIN Akun_Category ON Akun_Daftar.CID = Akun_Category.ID

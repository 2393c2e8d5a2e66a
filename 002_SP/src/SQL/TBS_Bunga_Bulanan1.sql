CREATE VIEW TBS_Bunga_Bulanan1 AS
SELECT No_Rek, Nama_Nasabah, Saldo, Saldo AS Saldo_Min, Saldo_Min_Bunga, Suku_Bunga,
    CASE WHEN Aktif = 1 AND Saldo >= ISNULL(Saldo_Min_Bunga, 0) THEN Saldo * Suku_Bunga / 100.0 / 12 ELSE 0 END AS Bunga,
    ISNULL(Splited, 0) AS Splited_Persen, Jenis
FROM TBS_Nasabah_Q

CREATE VIEW TBS_Bunga_Bulanan AS
SELECT B.No_Rek, B.Nama_Nasabah, B.Saldo, B.Saldo_Min, B.Saldo_Min_Bunga, B.Suku_Bunga, B.Bunga,
    CASE WHEN B.Bunga > M.TBS_Pajak_Min THEN B.Bunga * M.TBS_Pajak / 100.0 ELSE 0 END AS Pajak,
    B.Bunga * B.Splited_Persen / 100.0 AS Splited, B.Jenis
FROM TBS_Bunga_Bulanan1 B CROSS JOIN (SELECT MAX(TBS_Pajak) AS TBS_Pajak, MAX(TBS_Pajak_Min) AS TBS_Pajak_Min FROM My_Setting) M

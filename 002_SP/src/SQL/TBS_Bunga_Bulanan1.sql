CREATE VIEW TBS_Bunga_Bulanan1 AS
SELECT No_Rek, Nama_Nasabah, Saldo, Saldo_Min, Saldo_Min_Bunga, Suku_Bunga,
    CASE WHEN Aktif = 1 AND Saldo_Min >= ISNULL(Saldo_Min_Bunga, 0) THEN Saldo_Min * Suku_Bunga / 100.0 / 12 ELSE 0 END AS Bunga,
    Splited_Persen, Jenis
FROM (
    -- Interest is on the month's lowest balance: the balance the month opened with, or a lower
    -- balance after one of this month's transactions, so the rows the run posts leave it as it was.
    SELECT No_Rek, Nama_Nasabah, Saldo, Saldo_Min_Bunga, Suku_Bunga, Aktif, Splited_Persen, Jenis,
        CASE WHEN Terendah < Saldo_Bulan_Lalu THEN Terendah ELSE Saldo_Bulan_Lalu END AS Saldo_Min
    FROM (
        SELECT Q.No_Rek, Q.Nama_Nasabah, Q.Saldo, Q.Saldo_Min_Bunga, Q.Suku_Bunga, Q.Aktif, ISNULL(Q.Splited, 0) AS Splited_Persen, Q.Jenis,
            ISNULL(Q.Saldo_Awal, 0) + ISNULL((SELECT SUM(ISNULL(T.Kredit, 0) - ISNULL(T.Debet, 0)) FROM TBS_Transaksi T
                WHERE T.No_Rek = Q.No_Rek AND YEAR(T.Tgl_Trx) * 12 + MONTH(T.Tgl_Trx) < YEAR(GETDATE()) * 12 + MONTH(GETDATE())), 0) AS Saldo_Bulan_Lalu,
            (SELECT MIN(T.Saldo) FROM TBS_Transaksi T
                WHERE T.No_Rek = Q.No_Rek AND YEAR(T.Tgl_Trx) * 12 + MONTH(T.Tgl_Trx) = YEAR(GETDATE()) * 12 + MONTH(GETDATE())) AS Terendah
        FROM TBS_Nasabah_Q Q
    ) A
) B

CREATE TABLE MoPul_Transaksi (
    No_Trx nvarchar(50) NULL,
    Tgl datetime NULL,
    Tipe nvarchar(50) NULL,
    Kode nvarchar(50) NULL,
    HPP float NULL,
    Harga float NULL,
    Laba float NULL,
    CaraBayar nvarchar(50) NULL,
    TBS_Rek nvarchar(50) NULL,
    TBS_Trx nvarchar(50) NULL
)

CREATE TABLE BS_Transaksi_Detail (
    No_Trx nvarchar(50) NULL,
    Idx int NULL,
    Kode nvarchar(50) NULL,
    Nama nvarchar(100) NULL,
    H_Beli money NULL,
    Qty decimal(18,2) NULL,
    Satuan nvarchar(20) NULL,
    Subtotal money NULL
)

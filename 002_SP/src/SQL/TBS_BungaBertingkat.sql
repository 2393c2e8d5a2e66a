CREATE TABLE TBS_BungaBertingkat (
    Jenis nvarchar(50) NULL,
    Saldo_Min money NULL,
    Suku_Bunga decimal(18,2) NULL
)

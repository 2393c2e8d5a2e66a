CREATE TABLE BS_Nasabah (
    No_Rek nvarchar(50) NOT NULL PRIMARY KEY,
    No_ID nvarchar(50) NULL,
    Suku_Bunga decimal(18,2) NULL,
    Saldo_Awal money NULL,
    Aktif bit NULL
)

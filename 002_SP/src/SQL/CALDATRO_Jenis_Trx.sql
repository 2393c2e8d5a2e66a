CREATE TABLE CALDATRO_Jenis_Trx (
    Kode nvarchar(10) NOT NULL PRIMARY KEY,
    Jenis nvarchar(50) NULL,
    Normal_Post nvarchar(10) NULL
)

CREATE TABLE R_NRT (
    KodeAkun nvarchar(10) NULL,
    NamaAkun nvarchar(100) NULL,
    Saldo money NULL
)

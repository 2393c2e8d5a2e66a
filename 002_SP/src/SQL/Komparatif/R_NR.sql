CREATE TABLE R_NR (
    KodeAkun nvarchar(10) NULL,
    NamaAkun nvarchar(100) NULL,
    Saldo money NULL
)

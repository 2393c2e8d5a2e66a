CREATE TABLE R_LR (
    KodeAkun nvarchar(10) NULL,
    NamaAkun nvarchar(100) NULL,
    Saldo money NULL
)

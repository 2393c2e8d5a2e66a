CREATE TABLE R_NRT1 (
    KodeAkun nvarchar(10) NULL,
    NamaAkun nvarchar(100) NULL,
    Saldo money NULL
)

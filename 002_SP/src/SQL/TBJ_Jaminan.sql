CREATE TABLE TBJ_Jaminan (
    No_Rek_Tab nvarchar(50) NULL,
    No_Rek_Kredit nvarchar(50) NULL,
    Saldo_Kredit money NULL
)

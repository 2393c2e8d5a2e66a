CREATE TABLE CALDATRO_Tabel (
    Jenis nvarchar(50) NULL,
    Premi money NULL,
    Bunga decimal(18,2) NULL,
    [1] money NULL,
    [2] money NULL,
    [3] money NULL,
    [4] money NULL,
    [5] money NULL,
    [6] money NULL,
    [7] money NULL,
    [8] money NULL,
    [9] money NULL,
    [10] money NULL
)

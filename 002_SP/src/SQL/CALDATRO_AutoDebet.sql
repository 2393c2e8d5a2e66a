CREATE TABLE CALDATRO_AutoDebet (
    No_Rek nvarchar(50) NULL,
    TBS_Rek nvarchar(50) NULL,
    Nama nvarchar(100) NULL,
    Jenis nvarchar(50) NULL,
    Premi money NULL,
    Tgl_Premi datetime NULL,
    Tgl_Trx datetime NULL,
    No_Trx_CALDATRO nvarchar(50) NULL,
    No_Trx_TBS nvarchar(50) NULL,
    Sukses bit NULL,
    Keterangan nvarchar(50) NULL
)

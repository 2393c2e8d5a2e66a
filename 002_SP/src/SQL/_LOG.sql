CREATE TABLE _LOG (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Tanggal datetime NULL,
    User_ID nvarchar(50) NULL,
    Tindakan nvarchar(50) NULL,
    Modul nvarchar(100) NULL,
    No_Ref nvarchar(100) NULL,
    Jumlah money NULL,
    Keterangan nvarchar(500) NULL
)

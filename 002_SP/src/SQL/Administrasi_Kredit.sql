CREATE TABLE Administrasi_Kredit (
    No_Reg nvarchar(50) NOT NULL PRIMARY KEY,
    Tanggal datetime NULL,
    No_ID nvarchar(50) NULL,
    Pinjaman money NULL,
    Bunga decimal(18,2) NULL,
    JW int NULL,
    Jaminan nvarchar(200) NULL,
    Adm numeric(18,2) NOT NULL DEFAULT 0,
    Materai numeric(18,2) NOT NULL DEFAULT 0,
    Tab_Wajib numeric(18,2) NOT NULL DEFAULT 0,
    Realisasi smalldatetime NULL,
    Sektor nvarchar(50) NOT NULL DEFAULT 'PERDAGANGAN',
    Alokasi nvarchar(50) NOT NULL DEFAULT 'MODAL KERJA',
    Notaris numeric(18,2) NOT NULL DEFAULT 0,
    Asuransi numeric(18,2) NOT NULL DEFAULT 0
)

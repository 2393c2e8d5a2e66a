CREATE TABLE MoPulPrepaid (
    Ref_ID nvarchar(50) NOT NULL PRIMARY KEY,
    Tujuan nvarchar(50) NULL,
    Code nvarchar(50) NULL,
    Status nvarchar(10) NULL,
    Message nvarchar(500) NULL,
    SN nvarchar(200) NULL,
    Balance nvarchar(50) NULL,
    tr_id nvarchar(50) NULL,
    Tgl_Trx datetime NULL,
    Pay_Tipe nvarchar(50) NULL,
    No_ID nvarchar(50) NULL
)

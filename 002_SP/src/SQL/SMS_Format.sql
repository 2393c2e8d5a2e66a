CREATE TABLE SMS_Format (
    Transaksi nvarchar(50) NOT NULL PRIMARY KEY,
    Format nvarchar(500) NULL
)

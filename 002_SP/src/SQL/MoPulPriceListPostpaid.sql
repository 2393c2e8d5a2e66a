CREATE TABLE MoPulPricelistPostpaid (
    Code nvarchar(50) NULL,
    Nama nvarchar(100) NULL,
    Type nvarchar(50) NULL
)

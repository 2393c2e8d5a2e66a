CREATE TABLE MoPulPostpaidResponse (
    Code nvarchar(10) NULL,
    Description nvarchar(200) NULL,
    Status nvarchar(50) NULL
)

CREATE TABLE MoPulPostpaidResponse (
    Code nvarchar(10) NULL,
    Message nvarchar(200) NULL
)

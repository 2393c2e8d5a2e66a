CREATE TABLE SMS (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Phone nvarchar(50) NULL,
    Content nvarchar(320) NULL,
    TelegramID nvarchar(50) NULL
)

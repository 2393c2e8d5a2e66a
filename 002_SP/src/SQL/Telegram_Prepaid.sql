CREATE TABLE Telegram_Prepaid (
    Tanggal datetime NULL,
    UID nvarchar(50) NULL,
    PulsaOP nvarchar(50) NULL,
    Status int NULL,
    Steps nvarchar(50) NULL,
    IDPEL nvarchar(50) NULL,
    Kode nvarchar(50) NULL,
    Nominal nvarchar(50) NULL,
    Harga float NULL,
    HPP nvarchar(50) NULL,
    TBS_Rek nvarchar(50) NULL,
    SaldoTBS float NULL
)

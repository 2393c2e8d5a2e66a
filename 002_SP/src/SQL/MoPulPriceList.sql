CREATE TABLE MoPulPriceList (
    Kode nvarchar(50) NOT NULL PRIMARY KEY,
    Operator nvarchar(50) NULL,
    Nominal nvarchar(50) NULL,
    HPP money NULL,
    Harga money NULL,
    Tipe nvarchar(50) NULL,
    MasaAktif nvarchar(50) NULL
)

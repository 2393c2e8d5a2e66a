CREATE TABLE Aktiva_Jenis (
    Jenis nvarchar(50) NOT NULL PRIMARY KEY,
    AkunHargaPerolehan nvarchar(50) NULL,
    AkunPenyusutan nvarchar(50) NULL,
    AkunBiaya nvarchar(50) NULL
)

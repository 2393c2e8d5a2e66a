CREATE TABLE PIUTANG_B_Perpanjang_Periodic (
    No_Trx nvarchar(50) NOT NULL,
    No_Rek nvarchar(50) NULL,
    Tgl_Trx datetime NULL,
    JW int NULL,
    Saldo_Lalu money NULL,
    Administrasi money NULL,
    Tagihan money NULL,
    Cash money NULL,
    Piutang money NULL,
    Saldo money NULL,
    PB_Head nvarchar(50) NULL,
    Jurnal_ID nvarchar(50) NULL,
    User_ID nvarchar(50) NULL,
    T_Bunga numeric(18,2) NULL,
    T_Denda numeric(18,2) NULL,
    T_Lalu numeric(18,2) NULL,
    Kas_ID nvarchar(50) NULL
)

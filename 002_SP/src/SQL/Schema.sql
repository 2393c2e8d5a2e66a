-- Database of the savings-and-loan back office (SPKSP), first start.
-- Holds the tables that have no script of their own, the rows a first start needs and the views
-- that DB_Upgrade does not rebuild. Every other object lives in its own file in this folder
-- (the file DB_Upgrade runs for it), so that the first start and the upgrade share one text.
-- Run order: Init.txt (the table files, this script, then the view files).
CREATE TABLE [System] (
    NamaPerusahaan nvarchar(100) NULL,
    Unit nvarchar(100) NULL,
    Deskripsi nvarchar(200) NULL,
    Alamat nvarchar(200) NULL,
    Tlp nvarchar(50) NULL,
    Promo nvarchar(200) NULL,
    Port_SMS nvarchar(20) NULL,
    Web_ID nvarchar(50) NULL,
    WA nvarchar(50) NULL
)
GO
CREATE TABLE TBL_Pengurus (
    Lokasi nvarchar(100) NULL,
    Ketua nvarchar(100) NULL,
    Sekretaris nvarchar(100) NULL,
    Bendahara nvarchar(100) NULL,
    Kredit nvarchar(100) NOT NULL DEFAULT 'No Name',
    Simpanan nvarchar(100) NOT NULL DEFAULT 'No Name'
)
GO
CREATE TABLE Ver (
    DB_Ver nvarchar(20) NULL
)
GO
CREATE TABLE Users (
    User_ID nvarchar(50) NOT NULL PRIMARY KEY,
    UserName nvarchar(100) NULL,
    [Password] nvarchar(100) NULL,
    [Level] nvarchar(50) NULL
)
GO
CREATE TABLE Hak_Akses (
    [Level] nvarchar(50) NOT NULL PRIMARY KEY,
    Nasabah bit NOT NULL DEFAULT 0,
    Kredit bit NOT NULL DEFAULT 0,
    TBS bit NOT NULL DEFAULT 0,
    Kolektor bit NOT NULL DEFAULT 0,
    Deposito bit NOT NULL DEFAULT 0,
    Users bit NOT NULL DEFAULT 0,
    HakAkses bit NOT NULL DEFAULT 0,
    Perusahaan bit NOT NULL DEFAULT 0,
    Pengurus bit NOT NULL DEFAULT 0,
    PB_Transaksi bit NOT NULL DEFAULT 0,
    PB_TW bit NOT NULL DEFAULT 0,
    PB_Penyesuaian bit NOT NULL DEFAULT 0,
    TBS_Transaksi bit NOT NULL DEFAULT 0,
    TBS_Bunga bit NOT NULL DEFAULT 0,
    TBJ_Transaksi bit NOT NULL DEFAULT 0,
    TBJ_Bunga bit NOT NULL DEFAULT 0,
    TBJ_Bunga_List bit NOT NULL DEFAULT 0,
    BKM bit NOT NULL DEFAULT 0,
    BKK bit NOT NULL DEFAULT 0,
    MUT bit NOT NULL DEFAULT 0,
    NonKas bit NOT NULL DEFAULT 0,
    LPB_Nasabah bit NOT NULL DEFAULT 0,
    LTBS_Nasabah bit NOT NULL DEFAULT 0,
    LTBJ_Nasabah bit NOT NULL DEFAULT 0,
    LAJUM bit NOT NULL DEFAULT 0,
    LABB bit NOT NULL DEFAULT 0,
    LAKeuangan bit NOT NULL DEFAULT 0,
    Pencarian bit NOT NULL DEFAULT 0,
    AccountList bit NOT NULL DEFAULT 0,
    SaldoAwal bit NOT NULL DEFAULT 0,
    AutoJurnal bit NOT NULL DEFAULT 0,
    TutupBuku bit NOT NULL DEFAULT 0,
    BatalTutupBuku bit NOT NULL DEFAULT 0,
    Setting bit NOT NULL DEFAULT 0,
    ServerSetting bit NOT NULL DEFAULT 0,
    Maintenance bit NOT NULL DEFAULT 0,
    Editing bit NOT NULL DEFAULT 0,
    KRK bit NOT NULL DEFAULT 1,
    KRK_Transaksi bit NOT NULL DEFAULT 1,
    KRK_Bunga bit NOT NULL DEFAULT 1,
    KRK_Pindah bit NOT NULL DEFAULT 1,
    KRK_Perpanjang bit NOT NULL DEFAULT 1,
    LKRK bit NOT NULL DEFAULT 1,
    CALDATRO bit NOT NULL DEFAULT 1,
    CALDATRO_Transaksi bit NOT NULL DEFAULT 1,
    CALDATRO_Bunga bit NOT NULL DEFAULT 1,
    CALDATRO_Pindah bit NOT NULL DEFAULT 1,
    LTBB bit NOT NULL DEFAULT 1,
    Edit_Bunga bit NULL DEFAULT 0
)
GO
CREATE TABLE Users_Web (
    User_ID nvarchar(50) NOT NULL PRIMARY KEY,
    UserName nvarchar(100) NULL,
    [Password] nvarchar(100) NULL,
    Kas_ID nvarchar(50) NULL,
    TBS_Register bit NOT NULL DEFAULT 0,
    TBS_Transaksi bit NOT NULL DEFAULT 0,
    PB_Register bit NOT NULL DEFAULT 0,
    PB_Transaksi bit NOT NULL DEFAULT 0,
    CALDATRO_Register bit NOT NULL DEFAULT 0,
    CALDATRO_Transaksi bit NOT NULL DEFAULT 0,
    KRK_Transaksi bit NOT NULL DEFAULT 0,
    Jurnal_Trx bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE Settings (
    Kas nvarchar(10) NULL,
    Piutang_Bulanan nvarchar(10) NULL,
    Piutang_Musiman nvarchar(10) NULL,
    Pendapatan_YMH_Diterima nvarchar(10) NULL,
    Pendapatan_Bunga nvarchar(10) NULL,
    Pendapatan_Denda nvarchar(10) NULL,
    Pendapatan_Adm nvarchar(10) NULL,
    Tab_Wajib nvarchar(10) NULL,
    Simpanan_Sukarela nvarchar(10) NULL,
    By_Bunga_SS nvarchar(10) NULL,
    Deposito nvarchar(10) NULL,
    By_Bunga_Deposito nvarchar(10) NULL,
    By_Stok nvarchar(10) NULL,
    Laba_Ditahan nvarchar(10) NULL,
    SP nvarchar(10) NULL,
    SW nvarchar(10) NULL,
    SS nvarchar(10) NULL,
    CALDATRO nvarchar(10) NOT NULL DEFAULT '2211011001',
    Bunga_CALDATRO nvarchar(10) NOT NULL DEFAULT '5511011001',
    PRK nvarchar(10) NOT NULL DEFAULT '1111031001',
    Bunga_PRK nvarchar(10) NOT NULL DEFAULT '4411011001',
    Denda_PRK nvarchar(10) NOT NULL DEFAULT '4411011002',
    Bunga_Giro nvarchar(10) NOT NULL DEFAULT '5511011001',
    Materai nvarchar(10) NOT NULL DEFAULT '4411021004',
    Notaris nvarchar(10) NULL,
    Asuransi nvarchar(10) NULL,
    BS nvarchar(10) NOT NULL DEFAULT '2211011001',
    BS_Debet nvarchar(10) NOT NULL DEFAULT '1111011001',
    Pajak_Bunga nvarchar(10) NULL,
    TBS_Splited nvarchar(10) NULL,
    TBJ_Splited nvarchar(10) NULL,
    PPOB nvarchar(10) NULL,
    PPPOB nvarchar(10) NULL,
    BPDBali nvarchar(10) NOT NULL DEFAULT '0'
)
GO
CREATE TABLE My_Setting (
    PB_Denda decimal(18,2) NULL,
    PB_Perhitungan_Denda nvarchar(50) NULL,
    Toleransi int NULL,
    TBS_Saldo_Minimum money NULL,
    TBS_Saldo_Minimum_Bunga money NULL,
    TBS_Splited decimal(18,2) NULL,
    PB_Otorisasi money NULL,
    KRK_Otorisasi money NULL,
    TBS_Otorisasi money NULL,
    TBJ_Otorisasi money NULL,
    CALDATRO_Otorisasi money NULL,
    TBJ_Pajak_Min money NULL,
    Pembulatan numeric(18,0) NOT NULL DEFAULT 100,
    CALDATROPerhitunganBunga nvarchar(50) NOT NULL DEFAULT 'Bulanan',
    CALDATROPembulatan bit NOT NULL DEFAULT 1,
    SMS bit NOT NULL DEFAULT 0,
    TBS_SMS_Min numeric(18,0) NULL,
    TBS_Pajak numeric(18,2) NOT NULL DEFAULT 0,
    TBS_Pajak_Min numeric(18,0) NOT NULL DEFAULT 1000,
    TBJ_Pajak numeric(18,2) NOT NULL DEFAULT 0,
    MoPulUser nvarchar(255) NOT NULL DEFAULT '',
    MoPulKey nvarchar(255) NOT NULL DEFAULT '',
    MoPulURL nvarchar(255) NOT NULL DEFAULT '',
    PulsaUpselling numeric(18,0) NOT NULL DEFAULT 0,
    PLNUpselling numeric(18,0) NOT NULL DEFAULT 0,
    PostpaidUpselling numeric(18,0) NOT NULL DEFAULT 0,
    BPD_VA nvarchar(200) NOT NULL DEFAULT '0',
    BPD_HashKey nvarchar(200) NOT NULL DEFAULT '0',
    BPD_ByAntarRek numeric(18,0) NOT NULL DEFAULT 0,
    BPD_ByAntarBank numeric(18,0) NOT NULL DEFAULT 0,
    BPD_TransferLimit numeric(18,0) NOT NULL DEFAULT 0
)
GO
CREATE TABLE Akun_Category (
    ID int NOT NULL PRIMARY KEY,
    CategoryName nvarchar(100) NULL
)
GO
CREATE TABLE Akun_Group (
    CID int NULL,
    GID int NOT NULL PRIMARY KEY,
    GroupName nvarchar(100) NULL
)
GO
CREATE TABLE Akun_Header (
    CID int NULL,
    GID int NULL,
    HID int NOT NULL PRIMARY KEY,
    Header_Name nvarchar(100) NULL
)
GO
CREATE TABLE Akun_Daftar (
    CID int NULL,
    GID int NULL,
    HID int NULL,
    KodeAkun nvarchar(10) NOT NULL PRIMARY KEY,
    NamaAkun nvarchar(100) NULL,
    Normal_Post nvarchar(10) NULL,
    Saldo_Awal money NULL,
    CF bit NULL,
    MT bit NULL,
    NR bit NULL,
    LR bit NULL,
    PM bit NULL,
    Sandi nvarchar(20) NULL,
    SandiDalsatro numeric(18,0) NULL
)
GO
CREATE TABLE Akun_Awal_Closed (
    CID int NULL,
    GID int NULL,
    HID int NULL,
    KodeAkun nvarchar(10) NULL,
    NamaAkun nvarchar(100) NULL,
    Normal_Post nvarchar(10) NULL,
    Saldo_Awal money NULL,
    CF bit NULL,
    MT bit NULL,
    NR bit NULL,
    LR bit NULL,
    PM bit NULL
)
GO
CREATE TABLE Jurnal_Head (
    No_Trx bigint NOT NULL PRIMARY KEY,
    Tanggal datetime NULL,
    Jenis_Trx nvarchar(100) NULL,
    Nominal money NULL,
    Posted bit NULL DEFAULT 0
)
GO
CREATE TABLE Jurnal_Detail (
    No_Trx bigint NOT NULL,
    Tanggal datetime NULL,
    Idx int NULL,
    KodeAkun nvarchar(10) NULL,
    NamaAkun nvarchar(100) NULL,
    Debet money NULL,
    Kredit money NULL,
    Keterangan nvarchar(200) NULL,
    Posted bit NULL DEFAULT 0
)
GO
CREATE TABLE Jurnal_Detail_Temp (
    No_Trx bigint NULL,
    Tanggal datetime NULL,
    Idx int NULL,
    KodeAkun nvarchar(10) NULL,
    NamaAkun nvarchar(100) NULL,
    Debet money NULL,
    Kredit money NULL,
    Keterangan nvarchar(200) NULL
)
GO
CREATE TABLE Jurnal_Closed (
    No_Trx bigint NULL,
    Tanggal datetime NULL,
    Idx int NULL,
    KodeAkun nvarchar(10) NULL,
    Debet money NULL,
    Kredit money NULL
)
GO
CREATE TABLE Jurnal_PA (
    No_Trx bigint NULL,
    Tanggal datetime NULL,
    Idx int NULL,
    KodeAkun nvarchar(10) NULL,
    Debet money NULL,
    Kredit money NULL
)
GO
CREATE TABLE Jurnal_PI (
    No_Trx bigint NULL,
    Tanggal datetime NULL,
    Idx int NULL,
    KodeAkun nvarchar(10) NULL,
    Debet money NULL,
    Kredit money NULL
)
GO
CREATE TABLE TBLNasabah (
    No_ID nvarchar(50) NOT NULL PRIMARY KEY,
    Nama_Nasabah nvarchar(100) NULL,
    Alamat nvarchar(200) NULL,
    Kota nvarchar(100) NULL,
    Provinsi nvarchar(100) NULL,
    No_Identitas nvarchar(50) NULL,
    Pekerjaan nvarchar(200) NULL,
    Telephone nvarchar(50) NULL,
    TempatLahir nvarchar(100) NULL,
    TanggalLahir datetime NULL,
    Agama nvarchar(50) NULL,
    Sex nvarchar(20) NULL,
    Wil nvarchar(50) NULL,
    NoAnggota int NOT NULL DEFAULT 0,
    TglRegistrasi datetime NULL,
    IbuKandung nvarchar(100) NULL,
    AhliWaris nvarchar(100) NULL,
    TelegramID nvarchar(50) NULL,
    [Password] nvarchar(255) NULL,
    PIN nvarchar(200) NULL,
    InvalidLogin numeric(18,0) NULL,
    Blocked bit NULL DEFAULT 0
)
GO
CREATE TABLE Anggota_Simpanan (
    NoAnggota int NULL,
    TglTrx datetime NULL,
    SP money NULL,
    SW money NULL,
    SS money NULL,
    Keterangan nvarchar(200) NULL
)
GO
CREATE TABLE Saham_Bulanan (
    Bulan int NULL,
    Tahun int NULL,
    NoAnggota int NULL,
    SP float NULL,
    SW float NULL,
    Jumlah money NULL
)
GO
CREATE TABLE Anggota_Jasa_Tahunan (
    Tahun int NULL,
    NoAnggota int NULL,
    Bunga money NULL,
    Denda money NULL,
    Jumlah money NULL
)
GO
CREATE TABLE TBS_Jenis_Trx (
    Kode nvarchar(10) NOT NULL PRIMARY KEY,
    Jenis nvarchar(50) NULL,
    Normal_Post nvarchar(10) NULL
)
GO
CREATE TABLE TBS_Kolektor (
    ID_Kolektor nvarchar(50) NOT NULL PRIMARY KEY,
    Nama nvarchar(100) NULL,
    Alamat nvarchar(200) NULL
)
GO
CREATE TABLE TBS_Nasabah (
    No_Rek nvarchar(50) NOT NULL PRIMARY KEY,
    No_ID nvarchar(50) NULL,
    Suku_Bunga decimal(18,2) NULL,
    Saldo_Awal money NULL,
    Aktif bit NULL,
    Jurnal_ID nvarchar(50) NULL,
    Pajak_Bunga decimal(18,2) NULL,
    Potongan_Bulanan money NULL,
    Saldo_Min_Bunga money NULL,
    Kolektor nvarchar(50) NULL,
    TTD image NULL,
    Splited decimal(38,4) NULL DEFAULT 0,
    Adm bit NOT NULL DEFAULT 1,
    Jenis nvarchar(50) NULL,
    Pengendapan numeric(18,0) NULL
)
GO
CREATE TABLE TBS_Transaksi (
    No_Trx nvarchar(50) NOT NULL PRIMARY KEY,
    No_Rek nvarchar(50) NULL,
    Tgl_Trx datetime NULL,
    Kode_Trx nvarchar(10) NULL,
    Debet money NULL,
    Kredit money NULL,
    Saldo money NULL,
    Keterangan nvarchar(200) NULL,
    Jurnal_ID nvarchar(50) NULL,
    User_ID nvarchar(50) NULL,
    Kas_ID nvarchar(50) NULL,
    Kolektor nvarchar(50) NULL
)
GO
CREATE TABLE TBJ_Nasabah (
    No_Rek nvarchar(50) NOT NULL PRIMARY KEY,
    No_ID nvarchar(50) NULL,
    Tgl_Simpan datetime NULL,
    JW int NULL,
    JT datetime NULL,
    Suku_Bunga decimal(18,2) NULL,
    Simpanan money NULL,
    TBS_Rek nvarchar(50) NULL,
    Jurnal_ID nvarchar(50) NULL,
    Data_Lama bit NULL DEFAULT 0,
    Auto_Perpanjang int NULL DEFAULT 0,
    Kas_ID nvarchar(50) NULL,
    Splited decimal(38,4) NULL,
    Tahunan int NOT NULL DEFAULT 0
)
GO
CREATE TABLE TBJ_Transaksi (
    No_Trx nvarchar(50) NOT NULL PRIMARY KEY,
    No_Rek nvarchar(50) NULL,
    Tgl_Trx datetime NULL,
    Jumlah money NULL,
    Keterangan nvarchar(200) NULL,
    Jurnal_ID nvarchar(50) NULL,
    Kas_ID nvarchar(50) NULL,
    Penalti numeric(18,0) NULL
)
GO
CREATE TABLE TBJ_Bunga_Auto (
    No_Trx nvarchar(50) NOT NULL PRIMARY KEY,
    No_Rek nvarchar(255) NULL,
    Tgl_Trx datetime NULL,
    Jumlah float NULL,
    Jurnal_ID nvarchar(50) NULL,
    TBS_ID nvarchar(255) NULL,
    Pajak numeric(18,2) NULL,
    Splited decimal(38,2) NULL
)
GO
CREATE TABLE TBJ_Transaksi_Bunga (
    No_Trx nvarchar(50) NOT NULL PRIMARY KEY,
    No_Rek nvarchar(50) NULL,
    Tgl_Trx datetime NULL,
    Jumlah money NULL
)
GO
CREATE TABLE Piutang_B_Jenis (
    Kode nvarchar(10) NOT NULL PRIMARY KEY,
    Jenis nvarchar(50) NULL
)
GO
CREATE TABLE PIUTANG_B_Nasabah (
    No_Rek nvarchar(50) NOT NULL PRIMARY KEY,
    No_ID nvarchar(50) NULL,
    Jenis nvarchar(10) NULL,
    Bunga decimal(18,2) NULL,
    Pinjaman money NULL,
    Adm money NULL,
    Materai money NULL,
    Tab_Wajib money NULL,
    Realisasi datetime NULL,
    JW int NULL,
    Jaminan nvarchar(200) NULL,
    Jurnal_ID nvarchar(50) NULL,
    TBS_Rek nvarchar(50) NULL,
    Data_Lama bit NULL DEFAULT 0,
    No_PK nvarchar(50) NULL,
    Sektor nvarchar(50) NULL,
    Alokasi nvarchar(50) NULL,
    Notaris numeric(18,2) NOT NULL DEFAULT 0,
    Asuransi numeric(18,2) NOT NULL DEFAULT 0,
    Kelompok nvarchar(50) NULL,
    Kolektor nvarchar(50) NULL,
    Kas_ID nvarchar(50) NULL
)
GO
CREATE TABLE PIUTANG_B_Header (
    No_Trx nvarchar(50) NOT NULL PRIMARY KEY,
    No_Rek nvarchar(50) NULL,
    No_Angsuran int NULL,
    Tgl_Bayar datetime NULL,
    Tgl_Angsuran datetime NULL,
    Pokok money NULL,
    Bunga money NULL,
    Denda money NULL,
    Jumlah money NULL,
    Keterangan nvarchar(200) NULL,
    Jurnal_ID nvarchar(50) NULL,
    User_ID nvarchar(50) NULL,
    TBS_ID nvarchar(50) NULL,
    Kas_ID nvarchar(50) NULL
)
GO
CREATE TABLE PIUTANG_B_Kurang (
    No_Trx nvarchar(50) NOT NULL PRIMARY KEY,
    No_Rek nvarchar(50) NULL,
    No_Angsuran nvarchar(10) NULL,
    Tgl_Bayar datetime NULL,
    Jumlah money NULL,
    Lunas bit NULL DEFAULT 0
)
GO
CREATE TABLE PB_Ilustrasi (
    No_Rek nvarchar(50) NULL,
    No_Angs int NULL,
    Tgl_Angs datetime NULL,
    Pokok float NULL,
    Bunga float NULL,
    Denda money NULL,
    Jumlah float NULL,
    Sisa float NULL
)
GO
CREATE TABLE TB_Header (
    No_Trx nvarchar(50) NOT NULL PRIMARY KEY,
    No_Rek nvarchar(50) NULL,
    Tgl_Transaksi datetime NULL,
    Penarikan money NULL,
    Jurnal_ID nvarchar(50) NULL,
    User_ID nvarchar(50) NULL,
    Kas_ID nvarchar(50) NULL
)
GO
CREATE TABLE Klasifikasi (
    Klasifikasi_ID nvarchar(10) NOT NULL PRIMARY KEY,
    Klasifikasi nvarchar(50) NULL,
    [Min] int NOT NULL DEFAULT 0,
    [Max] int NOT NULL DEFAULT 0,
    JTMax int NOT NULL DEFAULT 0
)
GO
CREATE TABLE Sandi_Neraca (
    Sandi int NOT NULL PRIMARY KEY,
    Keterangan nvarchar(200) NULL
)
GO
-- First-start rows
INSERT INTO [System] (NamaPerusahaan, Unit, Deskripsi, Alamat, Tlp, Promo, Port_SMS, Web_ID, WA) VALUES ('Koperasi Simpan Pinjam', 'Kantor Pusat', 'Koperasi Simpan Pinjam', 'Jl. Contoh No. 1', '0361-000000', '-', 'COM1', '-', 0)
GO
INSERT INTO TBL_Pengurus (Lokasi, Ketua, Sekretaris, Bendahara, Kredit, Simpanan) VALUES ('Denpasar', 'Ketua', 'Sekretaris', 'Bendahara', 'Kabag Kredit', 'Kabag Simpanan')
GO
INSERT INTO Ver (DB_Ver) VALUES ('20.18')
GO
INSERT INTO Users (User_ID, UserName, [Password], [Level]) VALUES ('admin', 'admin', 'admin', 'Administrator')
GO
INSERT INTO Hak_Akses ([Level], Nasabah, Kredit, TBS, Kolektor, Deposito, Users, HakAkses, Perusahaan, Pengurus, PB_Transaksi, PB_TW, PB_Penyesuaian, TBS_Transaksi, TBS_Bunga, TBJ_Transaksi, TBJ_Bunga, TBJ_Bunga_List, BKM, BKK, MUT, NonKas, LPB_Nasabah, LTBS_Nasabah, LTBJ_Nasabah, LAJUM, LABB, LAKeuangan, Pencarian, AccountList, SaldoAwal, AutoJurnal, TutupBuku, BatalTutupBuku, Setting, ServerSetting, Maintenance, Editing, KRK, KRK_Transaksi, KRK_Bunga, KRK_Pindah, KRK_Perpanjang, LKRK, CALDATRO, CALDATRO_Transaksi, CALDATRO_Bunga, CALDATRO_Pindah, LTBB, Edit_Bunga) VALUES ('Administrator', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO Akun_Category (ID, CategoryName) VALUES (1, 'Aktiva')
GO
INSERT INTO Akun_Category (ID, CategoryName) VALUES (2, 'Kewajiban')
GO
INSERT INTO Akun_Category (ID, CategoryName) VALUES (3, 'Modal')
GO
INSERT INTO Akun_Category (ID, CategoryName) VALUES (4, 'Pendapatan')
GO
INSERT INTO Akun_Category (ID, CategoryName) VALUES (5, 'Biaya')
GO
INSERT INTO Akun_Group (CID, GID, GroupName) VALUES (1, 11, 'Aktiva Lancar')
GO
INSERT INTO Akun_Group (CID, GID, GroupName) VALUES (1, 12, 'Aktiva Tetap')
GO
INSERT INTO Akun_Group (CID, GID, GroupName) VALUES (2, 22, 'Kewajiban Lancar')
GO
INSERT INTO Akun_Group (CID, GID, GroupName) VALUES (3, 31, 'Modal Sendiri')
GO
INSERT INTO Akun_Group (CID, GID, GroupName) VALUES (4, 44, 'Pendapatan Operasional')
GO
INSERT INTO Akun_Group (CID, GID, GroupName) VALUES (5, 55, 'Biaya Operasional')
GO
INSERT INTO Akun_Header (CID, GID, HID, Header_Name) VALUES (1, 11, 111101, 'Kas dan Bank')
GO
INSERT INTO Akun_Header (CID, GID, HID, Header_Name) VALUES (1, 11, 111103, 'Piutang')
GO
INSERT INTO Akun_Header (CID, GID, HID, Header_Name) VALUES (1, 12, 112101, 'Aktiva Tetap')
GO
INSERT INTO Akun_Header (CID, GID, HID, Header_Name) VALUES (1, 12, 112103, 'Akumulasi Penyusutan')
GO
INSERT INTO Akun_Header (CID, GID, HID, Header_Name) VALUES (2, 22, 221101, 'Tabungan')
GO
INSERT INTO Akun_Header (CID, GID, HID, Header_Name) VALUES (2, 22, 221102, 'Deposito')
GO
INSERT INTO Akun_Header (CID, GID, HID, Header_Name) VALUES (2, 22, 221104, 'Titipan dan Hutang')
GO
INSERT INTO Akun_Header (CID, GID, HID, Header_Name) VALUES (3, 31, 311101, 'Simpanan Anggota')
GO
INSERT INTO Akun_Header (CID, GID, HID, Header_Name) VALUES (3, 31, 311102, 'Laba Ditahan')
GO
INSERT INTO Akun_Header (CID, GID, HID, Header_Name) VALUES (4, 44, 441101, 'Pendapatan Bunga')
GO
INSERT INTO Akun_Header (CID, GID, HID, Header_Name) VALUES (4, 44, 441102, 'Pendapatan Lain')
GO
INSERT INTO Akun_Header (CID, GID, HID, Header_Name) VALUES (5, 55, 551101, 'Biaya Bunga')
GO
INSERT INTO Akun_Header (CID, GID, HID, Header_Name) VALUES (5, 55, 551102, 'Biaya Umum')
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (1, 11, 111101, '1111011001', 'Kas', 'Debet', 0, 1, 1, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (1, 11, 111101, '1111011002', 'Bank', 'Debet', 0, 1, 1, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (1, 11, 111103, '1111031001', 'Piutang Rekening Koran', 'Debet', 0, 0, 0, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (1, 11, 111103, '1111031002', 'Piutang Bulanan', 'Debet', 0, 0, 0, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (1, 11, 111103, '1111031003', 'Piutang Musiman', 'Debet', 0, 0, 0, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (1, 12, 112101, '1121011001', 'Aktiva Tetap', 'Debet', 0, 0, 0, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (1, 12, 112103, '1121031001', 'Akumulasi Penyusutan', 'Kredit', 0, 0, 0, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (2, 22, 221101, '2211011001', 'Tabungan', 'Kredit', 0, 0, 0, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (2, 22, 221101, '2211011002', 'Tabungan Berjangka', 'Kredit', 0, 0, 0, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (2, 22, 221101, '2211011003', 'Tabungan Bank Sampah', 'Kredit', 0, 0, 0, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (2, 22, 221101, '2211011004', 'Tabungan Wajib', 'Kredit', 0, 0, 0, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (2, 22, 221102, '2211021001', 'Deposito', 'Kredit', 0, 0, 0, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (2, 22, 221104, '2211041001', 'Titipan Notaris', 'Kredit', 0, 0, 0, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (2, 22, 221104, '2211041002', 'Titipan Asuransi', 'Kredit', 0, 0, 0, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (2, 22, 221104, '2211041003', 'Hutang Pajak Bunga', 'Kredit', 0, 0, 0, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (2, 22, 221104, '2211041004', 'Pendapatan Yang Masih Harus Diterima', 'Kredit', 0, 0, 0, 1, 0, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (3, 31, 311101, '3111011001', 'Simpanan Pokok', 'Kredit', 0, 0, 0, 1, 0, 1, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (3, 31, 311101, '3111011002', 'Simpanan Wajib', 'Kredit', 0, 0, 0, 1, 0, 1, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (3, 31, 311101, '3111011003', 'Simpanan Sukarela', 'Kredit', 0, 0, 0, 1, 0, 1, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (3, 31, 311102, '3111021001', 'Laba Ditahan', 'Kredit', 0, 0, 0, 1, 0, 1, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (4, 44, 441101, '4411011001', 'Pendapatan Bunga', 'Kredit', 0, 0, 0, 0, 1, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (4, 44, 441101, '4411011002', 'Pendapatan Denda', 'Kredit', 0, 0, 0, 0, 1, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (4, 44, 441102, '4411021001', 'Pendapatan Administrasi', 'Kredit', 0, 0, 0, 0, 1, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (4, 44, 441102, '4411021004', 'Pendapatan Materai', 'Kredit', 0, 0, 0, 0, 1, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (4, 44, 441102, '4411021005', 'Pendapatan PPOB', 'Kredit', 0, 0, 0, 0, 1, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (5, 55, 551101, '5511011001', 'Biaya Bunga Tabungan', 'Debet', 0, 0, 0, 0, 1, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (5, 55, 551101, '5511011002', 'Biaya Bunga Deposito', 'Debet', 0, 0, 0, 0, 1, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (5, 55, 551102, '5511021001', 'Biaya Penyusutan', 'Debet', 0, 0, 0, 0, 1, 0, '', 0)
GO
INSERT INTO Akun_Daftar (CID, GID, HID, KodeAkun, NamaAkun, Normal_Post, Saldo_Awal, CF, MT, NR, LR, PM, Sandi, SandiDalsatro) VALUES (5, 55, 551102, '5511021002', 'Biaya Pembelian PPOB', 'Debet', 0, 0, 0, 0, 1, 0, '', 0)
GO
INSERT INTO Settings (Kas, Piutang_Bulanan, Piutang_Musiman, Pendapatan_YMH_Diterima, Pendapatan_Bunga, Pendapatan_Denda, Pendapatan_Adm, Tab_Wajib, Simpanan_Sukarela, By_Bunga_SS, Deposito, By_Bunga_Deposito, By_Stok, Laba_Ditahan, SP, SW, SS, CALDATRO, Bunga_CALDATRO, PRK, Bunga_PRK, Denda_PRK, Bunga_Giro, Materai, Notaris, Asuransi, BS, BS_Debet, Pajak_Bunga, TBS_Splited, TBJ_Splited, PPOB, PPPOB, BPDBali) VALUES ('1111011001', '1111031002', '1111031003', '2211041004', '4411011001', '4411011002', '4411021001', '2211011004', '2211011001', '5511011001', '2211021001', '5511011002', '5511021002', '3111021001', '3111011001', '3111011002', '3111011003', '2211011002', '5511011001', '1111031001', '4411011001', '4411011002', '5511011001', '4411021004', '2211041001', '2211041002', '2211011003', '1111011001', '2211041003', '5511011001', '5511011002', '4411021005', '5511021002', '1111011002')
GO
INSERT INTO My_Setting (PB_Denda, PB_Perhitungan_Denda, Toleransi, TBS_Saldo_Minimum, TBS_Saldo_Minimum_Bunga, TBS_Splited, PB_Otorisasi, KRK_Otorisasi, TBS_Otorisasi, TBJ_Otorisasi, CALDATRO_Otorisasi, TBJ_Pajak_Min, Pembulatan, CALDATROPerhitunganBunga, CALDATROPembulatan, SMS, TBS_SMS_Min, TBS_Pajak, TBS_Pajak_Min, TBJ_Pajak, MoPulUser, MoPulKey, MoPulURL, PulsaUpselling, PLNUpselling, PostpaidUpselling, BPD_VA, BPD_HashKey, BPD_ByAntarRek, BPD_ByAntarBank, BPD_TransferLimit) VALUES (0, 'Angsuran', 0, 10000, 50000, 0, 10000000, 10000000, 10000000, 10000000, 10000000, 240000, 100, 'Bulanan', 1, 0, 0, 20, 1000, 20, '', '', '', 0, 0, 0, '0', '0', 0, 0, 0)
GO
-- The code tables DB_Upgrade loads from the files beside the program (paths from this folder)
BULK INSERT Sandi FROM '..\Import Data\Sandi.csv' WITH (FIRSTROW = 2, FIELDTERMINATOR = ',',  ROWTERMINATOR = '\n',KEEPNULLS)
GO
BULK INSERT Sandi_Neraca FROM '..\Import Data\Sandi_Neraca.csv' WITH (FIRSTROW = 2, FIELDTERMINATOR = ',',  ROWTERMINATOR = '\n',KEEPNULLS)
GO
BULK INSERT MoPulPostpaidResponse FROM '..\MoPulResponse.csv' WITH (FIRSTROW = 2, FIELDTERMINATOR = ',',  ROWTERMINATOR = '\n',KEEPNULLS)
GO
BULK INSERT MoPulPricelistPostpaid FROM '..\MoPulPricelistPostpaid.csv' WITH (FIRSTROW = 2, FIELDTERMINATOR = ',',  ROWTERMINATOR = '\n',KEEPNULLS)
GO
INSERT INTO SMS_Format (Transaksi, Format) VALUES ('TBS_Trx', '')
GO
INSERT INTO SMS_Format (Transaksi, Format) VALUES ('TBS_Blast', '')
GO
INSERT INTO SMS_Format (Transaksi, Format) VALUES ('PB_Trx', '')
GO
INSERT INTO SMS_Format (Transaksi, Format) VALUES ('PB_Blast', '')
GO
INSERT INTO SMS_Format (Transaksi, Format) VALUES ('KRK_Trx', '')
GO
INSERT INTO SMS_Format (Transaksi, Format) VALUES ('CALDATRO_Trx', '')
GO
INSERT INTO TBS_Jenis_Trx VALUES ('1001', 'Setoran', 'Kredit')
GO
INSERT INTO TBS_Jenis_Trx VALUES ('1002', 'Pemindahan Saldo', 'Kredit')
GO
INSERT INTO TBS_Jenis_Trx VALUES ('1003', 'Transfer In', 'Kredit')
GO
INSERT INTO TBS_Jenis_Trx VALUES ('2001', 'Penarikan', 'Debet')
GO
INSERT INTO TBS_Jenis_Trx VALUES ('2002', 'Penutupan', 'Debet')
GO
INSERT INTO TBS_Jenis_Trx VALUES ('2003', 'Auto Debet', 'Debet')
GO
INSERT INTO TBS_Jenis_Trx VALUES ('2004', 'Transfer', 'Debet')
GO
INSERT INTO TBS_Jenis_Trx VALUES ('2005', 'Trasnfer Antar Bank', 'Debet')
GO
INSERT INTO TBS_Jenis_Trx VALUES ('3001', 'Bunga Deposito', 'Kredit')
GO
INSERT INTO TBS_Jenis_Trx VALUES ('4001', 'Bunga', 'Kredit')
GO
INSERT INTO TBS_Jenis_Trx VALUES ('4002', 'Administrasi', 'Debet')
GO
INSERT INTO TBS_Jenis_Trx VALUES ('4003', 'Pajak Bunga', 'Debet')
GO
INSERT INTO TBS_Jenis_Trx VALUES ('5001', 'E-Comerce', 'Debet')
GO
INSERT INTO KRK_Jenis_Trx VALUES ('1000', 'Pembukaan', 'Kredit')
GO
INSERT INTO KRK_Jenis_Trx VALUES ('1001', 'Setoran', 'Kredit')
GO
INSERT INTO KRK_Jenis_Trx VALUES ('1002', 'Pemindahan Saldo', 'Debet')
GO
INSERT INTO KRK_Jenis_Trx VALUES ('2001', 'Realisasi', 'Debet')
GO
INSERT INTO KRK_Jenis_Trx VALUES ('2002', 'Penutupan', 'Kredit')
GO
INSERT INTO KRK_Jenis_Trx VALUES ('4001', 'Bunga RC', 'Debet')
GO
INSERT INTO KRK_Jenis_Trx VALUES ('4002', 'Administrasi RC', 'Debet')
GO
INSERT INTO KRK_Jenis_Trx VALUES ('4003', 'Adm Perpanjangan', 'Debet')
GO
INSERT INTO KRK_Jenis_Trx VALUES ('5001', 'Bunga Giro', 'Kredit')
GO
INSERT INTO KRK_Jenis_Trx VALUES ('5002', 'Pajak Bunga Giro', 'Debet')
GO
INSERT INTO Klasifikasi (Klasifikasi_ID, Klasifikasi, [Min], [Max], JTMax) VALUES ('1', 'Lancar', 0, 3, 3)
GO
INSERT INTO Klasifikasi (Klasifikasi_ID, Klasifikasi, [Min], [Max], JTMax) VALUES ('2', 'Kurang Lancar', 4, 6, 6)
GO
INSERT INTO Klasifikasi (Klasifikasi_ID, Klasifikasi, [Min], [Max], JTMax) VALUES ('3', 'Diragukan', 7, 12, 12)
GO
INSERT INTO Klasifikasi (Klasifikasi_ID, Klasifikasi, [Min], [Max], JTMax) VALUES ('4', 'Macet', 13, 9999, 9999)
GO
INSERT INTO CALDATRO_Jenis_Trx VALUES ('1000', 'Pembukaan', 'Kredit')
GO
INSERT INTO CALDATRO_Jenis_Trx VALUES ('1001', 'Setoran', 'Kredit')
GO
INSERT INTO CALDATRO_Jenis_Trx VALUES ('1002', 'Pemindahan Saldo', 'Kredit')
GO
INSERT INTO CALDATRO_Jenis_Trx VALUES ('2001', 'Penutupan', 'Debet')
GO
INSERT INTO CALDATRO_Jenis_Trx VALUES ('4001', 'Bunga', 'Kredit')
GO
INSERT INTO CALDATRO_Jenis_Trx VALUES ('5001', 'Penalti', 'Debet')
GO
INSERT INTO BS_Jenis_Trx VALUES ('1001', 'Setoran', 'Kredit')
GO
INSERT INTO BS_Jenis_Trx VALUES ('2001', 'Penarikan', 'Debet')
GO
INSERT INTO Piutang_B_Jenis VALUES ('1', 'Menurun')
GO
INSERT INTO Piutang_B_Jenis VALUES ('2', 'Menetap')
GO
INSERT INTO Piutang_B_Jenis VALUES ('3', 'Anuitas')
GO
INSERT INTO Piutang_B_Jenis VALUES ('4', 'Harian')
GO
INSERT INTO Aktiva_Jenis VALUES ('Tanah', '1121011001', '1121031001', '5511021001')
GO
INSERT INTO Aktiva_Jenis VALUES ('Bangunan', '1121011001', '1121031001', '5511021001')
GO
INSERT INTO Aktiva_Jenis VALUES ('Inventaris', '1121011001', '1121031001', '5511021001')
GO
INSERT INTO Aktiva_Jenis VALUES ('Kendaraan', '1121011001', '1121031001', '5511021001')
GO
INSERT INTO Aktiva_Jenis VALUES ('Lainnya', '1121011001', '1121031001', '5511021001')
GO
CREATE VIEW QJurnal_Detail AS
SELECT Jurnal_Detail.No_Trx, Jurnal_Detail.Tanggal, Jurnal_Detail.Idx, Jurnal_Detail.KodeAkun,
    ISNULL(Akun_Daftar.NamaAkun, Jurnal_Detail.NamaAkun) AS NamaAkun, Jurnal_Detail.Debet, Jurnal_Detail.Kredit,
    Jurnal_Detail.Keterangan, Jurnal_Detail.Posted
FROM Jurnal_Detail
LEFT OUTER JOIN Akun_Daftar ON Jurnal_Detail.KodeAkun = Akun_Daftar.KodeAkun
GO
CREATE VIEW Akun_Awal AS
SELECT A.CID, A.GID, A.HID, A.KodeAkun, A.NamaAkun, A.Normal_Post,
    CASE WHEN A.Normal_Post = 'Debet' THEN ISNULL(A.Saldo_Awal, 0) + ISNULL(J.Debet, 0) - ISNULL(J.Kredit, 0)
        ELSE ISNULL(A.Saldo_Awal, 0) + ISNULL(J.Kredit, 0) - ISNULL(J.Debet, 0) END AS Saldo_Awal,
    A.CF, A.MT, A.NR, A.LR, A.PM
FROM Akun_Daftar A
LEFT OUTER JOIN (SELECT KodeAkun, SUM(Debet) AS Debet, SUM(Kredit) AS Kredit FROM Jurnal_Detail WHERE Posted = 1 GROUP BY KodeAkun) J ON A.KodeAkun = J.KodeAkun
GO
CREATE VIEW RL_Awal AS
SELECT KodeAkun, NamaAkun, CASE WHEN Normal_Post = 'Debet' THEN 0 - Saldo_Awal ELSE Saldo_Awal END AS Saldo_Awal
FROM Akun_Awal
WHERE LR = 1
GO
CREATE VIEW rpt_Neraca_Saldo AS
SELECT A.KodeAkun, A.NamaAkun, A.Normal_Post,
    CASE WHEN A.Normal_Post = 'Debet' THEN ISNULL(A.Saldo_Awal, 0) + ISNULL(J.Debet, 0) - ISNULL(J.Kredit, 0) ELSE 0 END AS Debet,
    CASE WHEN A.Normal_Post = 'Debet' THEN 0 ELSE ISNULL(A.Saldo_Awal, 0) + ISNULL(J.Kredit, 0) - ISNULL(J.Debet, 0) END AS Kredit
FROM Akun_Daftar A
LEFT OUTER JOIN (SELECT KodeAkun, SUM(Debet) AS Debet, SUM(Kredit) AS Kredit FROM Jurnal_Detail GROUP BY KodeAkun) J ON A.KodeAkun = J.KodeAkun
GO
CREATE VIEW Anggota_Daftar_Q AS
SELECT TBLNasabah.NoAnggota, TBLNasabah.No_ID, TBLNasabah.Nama_Nasabah, ISNULL(S.SP, 0) AS SP, ISNULL(S.SW, 0) AS SW, ISNULL(S.SS, 0) AS SS,
    ISNULL(S.SP, 0) + ISNULL(S.SW, 0) + ISNULL(S.SS, 0) AS Jumlah, TBLNasabah.TglRegistrasi, TBLNasabah.Alamat
FROM TBLNasabah
LEFT OUTER JOIN (SELECT NoAnggota, SUM(SP) AS SP, SUM(SW) AS SW, SUM(SS) AS SS FROM Anggota_Simpanan GROUP BY NoAnggota) S ON TBLNasabah.NoAnggota = S.NoAnggota
GO
CREATE VIEW Anggota_Jasa_Tahunan_Q AS
SELECT TBLNasabah.NoAnggota, SUM(PIUTANG_B_Header.Bunga) AS Bunga, SUM(PIUTANG_B_Header.Denda) AS Denda,
    SUM(ISNULL(PIUTANG_B_Header.Bunga, 0) + ISNULL(PIUTANG_B_Header.Denda, 0)) AS Jumlah
FROM PIUTANG_B_Header
INNER JOIN PIUTANG_B_Nasabah ON PIUTANG_B_Header.No_Rek = PIUTANG_B_Nasabah.No_Rek
INNER JOIN TBLNasabah ON PIUTANG_B_Nasabah.No_ID = TBLNasabah.No_ID
WHERE TBLNasabah.NoAnggota <> 0 AND YEAR(PIUTANG_B_Header.Tgl_Bayar) = YEAR(GETDATE())
GROUP BY TBLNasabah.NoAnggota
GO
CREATE VIEW TBS_Bunga AS
SELECT No_Trx, No_Rek, Tgl_Trx, Kredit AS Bunga FROM TBS_Transaksi WHERE Kode_Trx = '4001'
GO
CREATE VIEW BS_Bunga AS
SELECT No_Trx, No_Rek, Tgl_Trx, Kredit AS Bunga FROM BS_Transaksi WHERE Kode_Trx = '4001'
GO
CREATE VIEW KRK_Bunga AS
SELECT No_Trx, No_Rek, Tgl_Trx, Debet AS Bunga FROM KRK_Transaksi WHERE Kode_Trx = '4001'
GO
CREATE VIEW CALDATRO_Bunga AS
SELECT No_Trx, No_Rek, Tgl_Trx, Kredit AS Bunga FROM CALDATRO_Transaksi WHERE Kode_Trx = '4001'
GO
CREATE VIEW Piutang_B_Kurang_Sum AS
SELECT No_Rek, SUM(Jumlah) AS Jumlah FROM PIUTANG_B_Kurang WHERE Lunas = 0 GROUP BY No_Rek
GO
CREATE VIEW TB_Header_Q AS
SELECT TB_Header.No_Trx, TB_Header.No_Rek, TB_Header.Tgl_Transaksi, TBLNasabah.Nama_Nasabah, TB_Header.Penarikan,
    TB_Header.Jurnal_ID, TB_Header.User_ID, TB_Header.Kas_ID
FROM TB_Header
LEFT OUTER JOIN PIUTANG_B_Nasabah ON TB_Header.No_Rek = PIUTANG_B_Nasabah.No_Rek
LEFT OUTER JOIN TBLNasabah ON PIUTANG_B_Nasabah.No_ID = TBLNasabah.No_ID
GO

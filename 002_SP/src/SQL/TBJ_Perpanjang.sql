CREATE TABLE TBJ_Perpanjang (
    No_Rek nvarchar(50) NOT NULL PRIMARY KEY,
    JW_Plus int NULL
)

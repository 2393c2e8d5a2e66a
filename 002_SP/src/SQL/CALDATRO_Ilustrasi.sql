CREATE TABLE CALDATRO_Ilustrasi (
    No_Rek nvarchar(50) NULL
)

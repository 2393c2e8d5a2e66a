CREATE TABLE L_K (
    Tanggal smalldatetime NULL
)

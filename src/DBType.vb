' Numbers database kinds; Unknow is zero, the default of any unset DBType.
Option Explicit On

Public Enum DBType
    MSSQL = 1
    Access = 2
    Postgres = 3
    SQLite = 4
    Oracle = 5
    Unknow = 0
End Enum

''' <summary>
''' The values of myDatabasetype (myModule): 0 OleDb (Access), 1 SqlClient (SQL Server), 2 MySql.
''' The forms compare it against this enum under several names (the project's Import aliases in
''' TaltaRix.vbproj) and with the member names each form uses.
''' </summary>
Public Enum DatabaseType
    OLEDB = 0
    Access = 0
    Microsoft_Access = 0
    OleDB_Database = 0
    ac2000 = 0
    AccessDatabase = 0
    MicrosoftAccess = 0
    MSACCESS = 0
    clsConnectionOleDb = 0
    ACCESS2003 = 0
    Ms_access = 0
    MSSQL = 1
    SqlServer = 1
    Microsoft_SQL_Server = 1
    Sql_Databasetype = 1
    mssql2000 = 1
    SqlServerDatabase = 1
    MicrosoftSQL = 1
    SQServer = 1
    SQL = 1
    Msssql_Native = 1
    clsConnectionSqlClient = 1
    MSSQL2005 = 1
    Sql_server = 1
    MySql = 2
    My_SQL = 2
    MySql_Databasetype = 2
    mysql5 = 2
    MysqlDatabase = 2
    clsConnectionMysql = 2
End Enum

''' <summary>
''' The values of myDatabasetype (myModule): 0 OleDb (Access), 1 SqlClient (SQL Server), 2 MySql.
''' The forms compare it against these names; each name holds the members its forms use.
''' </summary>
Public Enum DatabaseType
    OLEDB = 0
    Access = 0
    Microsoft_Access = 0
    OleDB_Database = 0
    ac2000 = 0
    AccessDatabase = 0
    MicrosoftAccess = 0
    MSSQL = 1
    SqlServer = 1
    Microsoft_SQL_Server = 1
    Sql_Databasetype = 1
    mssql2000 = 1
    SqlServerDatabase = 1
    MicrosoftSQL = 1
    MySql = 2
    My_SQL = 2
    MySql_Databasetype = 2
    mysql5 = 2
    MysqlDatabase = 2
End Enum

Public Enum DataSourceType
    Access = 0
    SQServer = 1
    MySQL = 2
End Enum

Public Enum MyDatabaseTypeEnum
    Access = 0
    SQL = 1
    MySQL = 2
End Enum

Public Enum DBPROVIDER
    OLEDB = 0
    SQLSERVER = 1
    MYSQL = 2
End Enum

Public Enum enuDatabase
    OleDb = 0
    Msssql_Native = 1
    MySql = 2
End Enum

Public Enum enumDB
    MSACCESS = 0
    MSSQL = 1
    MYSQL = 2
End Enum

Public Enum enuDatabasetype
    OleDB = 0
    SQLServer = 1
    MySQL = 2
End Enum

Public Enum clsConnectionType
    clsConnectionOleDb = 0
    clsConnectionSqlClient = 1
    clsConnectionMysql = 2
End Enum

Public Enum DatabaseName
    Access = 0
    SQL = 1
    MySQL = 2
End Enum

Public Enum ConnType
    Access = 0
    SQL = 1
    MySql = 2
End Enum

Public Enum EnumConnectionType
    Access = 0
    SqlServer = 1
    MySql = 2
End Enum

Public Enum enumDatabaseType
    ACCESS2003 = 0
    MSSQL2005 = 1
    MySQL5 = 2
End Enum

Public Enum ClassDatabaseType
    Ms_access = 0
    Sql_server = 1
    MySQL = 2
End Enum

''' <summary>
''' The values of myDatabasetype (myModule): 0 OleDb (Access), 1 SqlClient (SQL Server), 2 MySql.
''' </summary>
Public Enum DatabaseType
    Access = 0
    SqlServer = 1
    MySql = 2
End Enum

' Looks up a location code in the Toolcodelocation table through the provider that myDatabasetype
' selects. It writes the stored code, or an empty string if nothing matches, into the focused grid
' row's Locationmain cell. mChkLoop is held False during the lookup and restored in Finally.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Imports DevExpress.Utils
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports Stimulsoft.Report

Partial Public Class Frm_recvtool
    Inherits System.Windows.Forms.Form

    Private Sub ShowLocationcode(ByVal SeekCode As String)
        mChkLoop = False
        Dim RtnDataSet As DataSet
        Dim RtnInteger As Integer
        Dim RtnString As String = ""
        Dim RtnIntmax As Integer
        Dim mySqlstr As String
        Dim rdOleDb As OleDbDataReader
        Dim rdSql As SqlClient.SqlDataReader
        Dim rdMysql As MySqlDataReader
        Dim mycatch As Exception
        Dim RtnInt As Integer

        ' Empty input returns here with mChkLoop already False and the grid unchanged.
        If SeekCode.Length = 0 Then Return
        ' 0 selects OleDb, 1 SQL Server and 2 MySQL; new connection and command objects are built
        ' on each call.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mySqlstr = ""
        Try
            With myConn
                '檢查狀態
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim ParamName As String = "@Locationcode"
            ' OleDb binds parameters by position through "?", so the name added below matters only
            ' for the other providers.
            If myDatabasetype = 0 Then ParamName = "?"
            mySqlstr = "Select * From Toolcodelocation Where Locationcode=" & ParamName
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Locationcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' With no match RtnString stays empty, so the cell below is set to an empty string.
            If mySqldr.HasRows = True Then
                RtnString = mySqldr.Item("Locationcode")
            End If
            mySqldr.Close()

            GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), RtnString)
            myConn.Close()
        Catch mycatch
            ' Errors are only shown, not rethrown.
            MessageBox.Show(mErrorMsg & mycatch.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Runs on every path past the empty-input check.
            Me.KeyPreview = True
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

End Class

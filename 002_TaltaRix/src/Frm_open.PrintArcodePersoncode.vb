' Prints or designs the report for one opening document, and fills the customer and person fields
' of the form from code lookups. PrintData loads the header and detail rows for the number in
' TxtDocno into one DataSet, passes company details and the total in words to a Stimulsoft report,
' shows or designs it, then writes a log row inside a transaction. ShowArcode and ShowPersoncode
' run from the Leave handlers or after the seek dialogs, query by code and copy the matching
' values into text boxes. Every method first replaces the shared myConn and myCmd to suit
' myDatabasetype, then opens and closes its own connection.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid
Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When mChkprintdata is "P", the report opens in preview and the log action is "P". Any other
    ''' value opens the report designer and logs "S".
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim i As Integer
        ' If myDatabasetype matches none of the three cases, the connection and command objects
        ' from the previous call are reused.
        Select Case myDatabasetype
            Case Is = DatabaseType.Access  '//--- database connection
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case Is = DatabaseType.SqlServer  '//--- database connection 
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case Is = DatabaseType.MySql  '//--- database connection 
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim myDs As DataSet
        Dim Report As New Stimulsoft.Report.StiReport
        Dim Sqlcommand As String = ""
        Dim myTrans As OleDb.OleDbTransaction
        Dim mySqlTrans As SqlTransaction
        Dim myMysqlTrans As MySqlTransaction
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' The connection is closed before its ConnectionString is set, because the string
                ' cannot be changed while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Sqlcommand = "Select * From Openhead Where Docno=@Docno"
            Select Case myDatabasetype
                Case Is = DatabaseType.Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(Sqlcommand, myConn)
                Case Is = DatabaseType.SqlServer
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(Sqlcommand, myConn)
                Case Is = DatabaseType.MySql
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(Sqlcommand, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            myDs = New DataSet

            ' The DataSet tables are named "Openhead" and "Opendetail", and RegData later hands
            ' them to the report under those names.
            myAdapter.Fill(myDs, "Openhead")

            '--- detail
            Sqlcommand = "Select * From Opendetail Where Docno=@Docno  "
            Select Case myDatabasetype
                Case Is = DatabaseType.Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(Sqlcommand, myConn)
                Case Is = DatabaseType.SqlServer
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(Sqlcommand, myConn)
                Case Is = DatabaseType.MySql
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(Sqlcommand, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            myAdapter.Fill(myDs, "Opendetail")
            ' The empty-header check applies only in print mode, so the designer still opens for a
            ' document number with no rows. On Exit Sub the Finally block still restores the
            ' cursor and closes the connection.
            If mChkprintdata = "P" Then
                If myDs.Tables("Openhead").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            Dim mPath As String
            '--------- report
            mPath = myReportPath & "\Rep_open.mrt"
            Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            Report.Load(mPath)

            ' The report is loaded and compiled before its variables are set, because the indexer
            ' assigns values on the compiled report.
            Report.Compile()
            '---------------- pass parameters to report
            Report("Companyname") = myCompanyName
            Report("Printname") = myUserName
            Report("Companyaddr1") = myCompanyAddr1
            Report("Companyaddr2") = myCompanyAddr2
            Report("Companytel") = myCompanyTel
            Report("Companyfax") = myCompanyFax
            ' TxtTotalcost is turned into words twice: once in Thai, and once in English using the
            ' main and sub currency names.
            Report("Thaibaht") = ThaiBaht(TxtTotalcost.Value)
            Report("Engbath") = EngBaht(TxtTotalcost.Value, myMaincurrency, mySubcurrency)

            Report.RegData(myDs)
            If mChkprintdata = "P" Then
                Report.Show()
            Else
                Report.Design()
            End If
            ' The log row is written only after Show or Design returns. If a SaveLog call throws,
            ' Commit is skipped, the Catch block shows the error and the Finally block closes the
            ' connection.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case Is = DatabaseType.Access
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case Is = DatabaseType.SqlServer
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If

                Case Is = DatabaseType.MySql
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select

            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            ' Any failure is caught here, including a missing report file, a compile error, a
            ' query error or a logging error. The message is prefixed with mErrorMsg.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub TxtArcode_Leave(sender As System.Object, e As System.EventArgs) Handles TxtArcode.Leave
        If TxtArcode.Text <> "" Then
            ShowArcode(TxtArcode.Text)
        End If
    End Sub
    ''' <summary>
    ''' The seek form is modal, and its choice is read from the shared myFormParameterStrA after it
    ''' closes. A blank or whitespace-only value means no lookup is made.
    ''' </summary>
    Private Sub BtnSeekArcode_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekArcode.Click
        Dim myFrm As New Frm_seekarcode
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)

        If Trim(myFormParameterStrA).Length > 0 Then
            ShowArcode(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' When no Arcode row matches, the code, name and phone boxes keep their current values. Only a
    ''' match overwrites them and moves focus to the name box.
    ''' </summary>
    Private Sub ShowArcode(ByVal SeekCode As String)
        Dim mysql As String
        Dim myOkDocno As String
        Dim i As Integer
        Dim myDs As DataSet
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case Is = DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case Is = DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case Is = DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mysql = ""
        myOkDocno = ""
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mysql = "Select * From Arcode Where Arcode=@Arcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", SeekCode)
                mySqldr = .ExecuteReader()
            End With

            ' Read is called once before HasRows is checked. This places the reader on the first
            ' row so that Item can be read. When there are no rows, the reader is left open until
            ' the connection closes.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtArcode.Text = mySqldr.Item("Arcode")
                TxtArname.Text = mySqldr.Item("Arname")
                mySqldr.Close()
                '------------- tel
                mysql = "Select * From Arphone Where Arcode=@Arcode"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mysql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Arcode", SeekCode)
                    mySqldr = .ExecuteReader()
                End With
                myOkDocno = ""
                Dim mTel As String = ""
                Dim myNo As Integer = 0
                Dim Runno As Integer = 0
                ' Phone rows of type "1" or "4" are skipped. myNo counts every other row, but only
                ' the first two are appended, each as a comma and the number. When myNo reaches 3
                ' or more, later rows are still read but ignored.
                Do While mySqldr.Read()
                    If mySqldr.Item("Arphonetype") <> "1" And mySqldr.Item("Arphonetype") <> "4" Then
                        myNo = myNo + 1
                        If myNo < 3 Then
                            mTel = mTel & "," + mySqldr.Item("Arphoneno")
                            ' AndAlso stops at IsDBNull, so Length is never taken on a null
                            ' extension. An empty extension adds no dash.
                            If Not IsDBNull(mySqldr.Item("Arphoneext")) AndAlso mySqldr.Item("Arphoneext").Length <> 0 Then
                                mTel = mTel & "-" & mySqldr.Item("Arphoneext")
                            End If
                        End If
                    End If
                Loop
                mySqldr.Close()
                ' Mid from position 2 drops the leading comma. For example, ",111-9,222" becomes
                ' "111-9,222". If no phone qualifies, TxtArtel is emptied.
                If mTel.Length > 0 Then
                    TxtArtel.Text = Mid(mTel, 2, mTel.Length)
                Else
                    TxtArtel.Text = ""
                End If
                TxtArname.Focus()
                '----------------- end showdetail
            End If 'mysqldr.hasrows true 

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Leaving an empty box does nothing, so clearing the code does not clear the person name.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(sender As System.Object, e As System.EventArgs) Handles TxtPersoncode.Leave
        If TxtPersoncode.Text <> "" Then
            ShowPersoncode(TxtPersoncode.Text)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same modal pattern as the customer seek. The selected code comes back through
    ''' myFormParameterStrA and is looked up only when it is not blank.
    ''' </summary>
    Private Sub BtnSeekPerson_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekPerson.Click
        Dim myFrm As New Frm_seekpersoncode
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)

        If Trim(myFormParameterStrA).Length > 0 Then
            ShowPersoncode(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Follows the same steps as ShowArcode: a provider-specific connection, one parameterised
    ''' query and a single Read. It only sets the code and name, and it does not move focus.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim mysql As String
        Dim i As Integer
        Dim myDs As DataSet
        If SeekCode.Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case Is = DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case Is = DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case Is = DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mysql = ""
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mysql = "Select * From Personcode Where Personcode=@Personcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mySqldr = .ExecuteReader()
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Item values are converted implicitly to strings. A null Personname would throw
                ' here, and the Catch block would show the error and close the connection.
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersonname.Text = mySqldr.Item("Personname")

            End If 'mysqldr.hasrows true 

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
End Class

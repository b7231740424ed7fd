' Looks up a car code and a job document in a database and copies the found values into this
' form's text boxes and combo boxes. The provider is picked from myDatabasetype: 0 is OleDb, 1 is
' SQL Server and 2 is MySQL. Each lookup rebuilds the shared myConn and myCmd, reads one row
' through the shared mySqldr, and closes the connection. The two search buttons open a modal
' dialog and then read myFormParameterStrA once it closes. The combo box handlers keep the open
' type, the keep type and the job number consistent with one another.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens a fresh connection and reads only the first matching Carcode row. When no row matches,
    ''' TxtCarcode and TxtCarregno keep their earlier values, whereas ShowJobNo clears its fields in
    ''' that case.
    ''' </summary>
    Private Sub ShowCarcode(ByVal SeekCode As String)
        ' An empty code returns here, before any connection object is created.
        Select Case SeekCode.Length
            Case Is = 0
                Exit Sub
            Case Else
        End Select
        Dim myDataSet As DataSet
        Dim mySql, mySqlGroup As String
        Dim i As Integer
        Dim myDataReader As OleDb.OleDbDataReader
        Dim myDataReader2 As SqlDataReader
        Dim mySqldr2 As MySqlDataReader
        Select Case myDatabasetype 'ประกาศใช้งาน Connection 0=OleDB 1=SQL 2=MySQL
            Case Is = 0 'OleDb
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case Is = 1 'Sql
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case Is = 2 'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mySql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds parameters by position through "?", while the other providers bind by
            ' name. The single AddWithValue call below therefore serves every provider, because
            ' the query has only one placeholder.
            If myDatabasetype = 0 Then
                mySql = "Select * From Carcode Where Carcode=?"
            Else
                mySql = "Select * From Carcode Where Carcode=@SeekCode"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row, and HasRows then decides whether that row is copied
            ' into the form.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtCarcode.Text = mySqldr.Item("Carcode")
                TxtCarregno.Text = mySqldr.Item("Carregno")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Any failure in connecting, querying or reading shows mErrorMsg followed by the
            ' exception text, and then the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The search dialog is shown modally at a fixed position and disposed before the shared
    ''' parameter is read. An empty value skips the lookup.
    ''' </summary>
    Private Sub BtnSeekjob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekjob.Click
        Dim SEEKFORM As New Frm_seekjob
        SEEKFORM.Location = New Point(129, 101)
        SEEKFORM.ShowDialog(Me)
        SEEKFORM.Dispose()
        If myFormParameterStrA.Length > 0 Then
            ShowJobNo(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same connection pattern against Jobhead keyed by Docno. Arname and Artel go through
    ''' ToString, so a DBNull becomes an empty string, while Docno and Arcode are assigned directly.
    ''' </summary>
    Private Sub ShowJobNo(ByVal SeekCode As String)
        Select Case SeekCode.Length
            Case Is = 0
                Exit Sub
            Case Else
        End Select
        Dim myDataSet As DataSet
        Dim mySql, mySqlGroup As String
        Dim i As Integer
        Dim myDataReader As OleDb.OleDbDataReader
        Dim myDataReader2 As SqlDataReader
        Dim mySqldr2 As MySqlDataReader
        Select Case myDatabasetype 'ประกาศใช้งาน Connection 0=OleDB 1=SQL 2=MySQL
            Case Is = 0 'OleDb
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case Is = 1 'Sql
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case Is = 2 'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mySql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If myDatabasetype = 0 Then
                mySql = "Select * From Jobhead Where Docno=?"
            Else
                mySql = "Select * From Jobhead Where Docno=@SeekCode"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtJobNo.Text = mySqldr.Item("Docno")
                TxtArcode.Text = mySqldr.Item("Arcode")
                TxtArname.Text = mySqldr.Item("Arname").ToString()
                TxtArtel.Text = mySqldr.Item("Artel").ToString()
                ' Each SelectedIndex assignment raises that combo's SelectedIndexChanged handler.
                ' Depending on the first character of the new text, that handler can reset the
                ' other combo or clear the TxtJobNo just filled.
                ComboOpentype.SelectedIndex = 0
                ComboKeeptype.SelectedIndex = 2
            Else
                TxtJobNo.Text = ""
                TxtArcode.Text = ""
                TxtArname.Text = ""
                TxtArtel.Text = ""
                ComboOpentype.SelectedIndex = 1
                ComboKeeptype.SelectedIndex = 0
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ComboOpentype_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clears the job number when the open type text begins with "2".
        If Mid(ComboOpentype.Text, 1, 1) = "2" Then TxtJobNo.Text = ""
    End Sub
    Private Sub BtnAdjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjust.Click
        ' GetFocusedRowCellValue and SetFocusedRowCellValue work on the focused row. Focus is
        ' therefore stepped from the first row once per row, and every row whose Recvstatus is
        ' "RE" has its Openstatus set to "PR". Focus returns to the first row before EditData
        ' runs.
        GridView.MoveFirst()

        For i As Integer = 0 To GridView.RowCount - 1
            If GridView.GetFocusedRowCellValue("Recvstatus") = "RE" Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Openstatus"), "PR")
            End If
            GridView.MoveNext()
        Next
        GridView.MoveFirst()
        EditData()
    End Sub
    Private Sub BtnBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBarcode.Click
        Dim SEEKFORM As New Frm_barcodejob
        SEEKFORM.ShowDialog(Me)
        ' Trim stops a value made only of spaces from starting a lookup.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowJobNo(myFormParameterStrA)
        End If
    End Sub
    Private Sub ComboOpentype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboOpentype.SelectedIndexChanged
        ' Only the first character of the displayed text counts: "1" forces the keep type to index
        ' 2, and "2" clears the job number. Empty text gives an empty string and falls to Case
        ' Else.
        Select Case Mid(ComboOpentype.Text, 1, 1)
            Case Is = "1"
                ComboKeeptype.SelectedIndex = 2
            Case Is = "2"
                TxtJobNo.Text = ""
            Case Else
        End Select
    End Sub
    Private Sub ComboKeeptype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboKeeptype.SelectedIndexChanged
        Select Case Mid(ComboKeeptype.Text, 1, 1)
            ' A keep type beginning with "1" or "2" clears the job number.
            Case Is = "1", "2"
                TxtJobNo.Text = ""
        End Select
    End Sub
    Private Sub ComboKeeptype_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboKeeptype.Leave
        ' Leaving the keep type with any first character but "3" sets the open type to index 1.
        ' That in turn runs ComboOpentype_SelectedIndexChanged.
        Select Case Mid(ComboKeeptype.Text, 1, 1)
            Case Is = "3"
            Case Else
                ComboOpentype.SelectedIndex = 1
        End Select
    End Sub
End Class

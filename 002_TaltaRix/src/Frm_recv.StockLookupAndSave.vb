' Fills the grid's focused row with stock details looked up by code, lets the user pick a specific
' stock item for that row through a modal search form, and sends the Save button to add or edit.
' ShowStcode and ShowStcount each create a new connection and command for the provider chosen by
' myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL), open it with myStrConn and read through the
' shared mySqldr. Both clear mChkLoop while they rewrite cells and set it back to True afterwards.
' ShowStcode does so only on success, while ShowStcount does so in every case. ShowStcount takes
' its item number from the shared myFormParameterStrA, which RpStcount_ButtonClick reads after its
' dialog closes.
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    Private Sub ShowStcode(ByVal SeekCode As String, ByVal Chkquan As Decimal)
        Dim Myds As DataSet
        Dim MyStr As String
        Dim Mydr As OleDb.OleDbDataReader
        Dim MyMysqldr As MySql.Data.MySqlClient.MySqlDataReader
        Dim Ex As Exception
        Dim I As Integer
        ' mChkLoop is cleared before the empty-code check, so an empty code also leaves it False.
        ' It becomes True again only after a lookup that did not throw, so an exception leaves it
        ' False.
        mChkLoop = False
        If SeekCode.Length = 0 Then Exit Sub
        'อ่านข้อมูล
        If myDatabasetype = 0 Then
            ' Any myDatabasetype other than 0, 1 or 2 creates nothing here, and the code reuses
            ' whatever myConn and myCmd already hold.
            myConn = New OleDb.OleDbConnection
            myCmd = New OleDb.OleDbCommand
        ElseIf myDatabasetype = 1 Then
            myConn = New SqlClient.SqlConnection
            myCmd = New SqlClient.SqlCommand
        ElseIf myDatabasetype = 2 Then
            myConn = New MySql.Data.MySqlClient.MySqlConnection
            myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End If
        MyStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds parameters by position through ?, so the name given to AddWithValue
            ' matters only for SQL Server and MySQL. Only the row with Stitem 1 is read for the
            ' code.
            MyStr = "Select * From View_stlocationcount Where Stcode=" & If(myDatabasetype = 0, "?", "@Stcode") & " And Stitem=1"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = MyStr
                .Parameters.AddWithValue("@Stcode", SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. HasRows decides the branch by whether the query
            ' matched anything at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), mySqldr.Item("Stcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), mySqldr.Item("Stdes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), mySqldr.Item("Costtype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), mySqldr.Item("SNtype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), Chkquan)
                ' The added quantity is the item's Stcut times the entered quantity; for example,
                ' Stcut 12 and Chkquan 3 give 36.
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), mySqldr.Item("Stcut") * Chkquan)
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationmain"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("Stlayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("Stbox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("Stchannel"))
            Else
                ' When nothing matches, every looked-up cell is blanked and the numeric ones are
                ' set to zero, so a wrong code leaves no earlier values in the row.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
            End If
            ' The reader is closed before the recalculation calls. Those calls run only when the
            ' lookup did not throw.
            mySqldr.Close()

            'คำนวณคอลัมภ์
            CalculateCost()
            Caldataitem()
            CalTax()
            mChkLoop = True
            myConn.Close()
        Catch Ex
            MessageBox.Show(mErrorMsg & Ex.Message, "Message", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub RpStcount_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpStcount.ButtonClick
        Dim Frm As New Frm_seekstcount
        ' The search form opens modally, prefilled with the focused row's code and description.
        ' myFormParameterStrA is checked only after the form closes.
        Frm.TxtStcode.Text = GridView.GetFocusedRowCellValue("Stcode")
        Frm.TxtStdes.Text = GridView.GetFocusedRowCellValue("Stdes")
        Frm.Location = New System.Drawing.Point(129, 101)
        Frm.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then
            ShowStcount(myFormParameterStrA)
            ' This runs after ShowStcount, so the Stitem cell ends up holding the chosen text
            ' instead of the value ShowStcount read from the database.
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), myFormParameterStrA)
            mChkLoop = True
        End If
    End Sub

    ''' <summary>
    ''' Narrows the focused row to one stock item. SeekCode is used only for the empty check; the
    ''' item number comes from myFormParameterStrA and the code from the row's Stcode cell.
    ''' </summary>
    Private Sub ShowStcount(ByVal SeekCode As String)
        Dim Myds As DataSet
        Dim MyStr, MyStcode, mQuan As String
        Dim Mydr As OleDb.OleDbDataReader
        Dim MyMysqldr As MySql.Data.MySqlClient.MySqlDataReader
        Dim Ex As Exception
        Dim I As Integer
        If SeekCode.Length = 0 Then Exit Sub
        mChkLoop = False
        'อ่านข้อมูล
        If myDatabasetype = 0 Then
            myConn = New OleDb.OleDbConnection
            myCmd = New OleDb.OleDbCommand
        ElseIf myDatabasetype = 1 Then
            myConn = New SqlClient.SqlConnection
            myCmd = New SqlClient.SqlCommand
        ElseIf myDatabasetype = 2 Then
            myConn = New MySql.Data.MySqlClient.MySqlConnection
            myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End If
        MyStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            MyStcode = GridView.GetFocusedRowCellValue("Stcode")
            MyStr = "Select * From Stcodecount Where Stcode =" & If(myDatabasetype = 0, "?", "@Stcode")
            MyStr = MyStr & " And Stitem =" & If(myDatabasetype = 0, "?", "@Stitem")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = MyStr
                .Parameters.AddWithValue("@Stcode", MyStcode)
                ' Val turns the chosen text into a number; for example, "2" gives 2 and
                ' non-numeric text gives 0.
                .Parameters.AddWithValue("@Stitem", Val(myFormParameterStrA))
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mQuan = GridView.GetFocusedRowCellValue("Quan")
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
                ' Quan is read as text and converted when it is multiplied; for example, Stcut 6
                ' and Quan "4" give 24. When nothing matches, the row is left unchanged.
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), mySqldr.Item("Stcut") * mQuan)
            End If
            mySqldr.Close()
            myConn.Close()
            ' Keyboard preview is turned off only after a lookup that did not throw.
            Me.KeyPreview = False
            mChkLoop = True
        Catch Ex
            MessageBox.Show(mErrorMsg & Ex.Message, "Message", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' Unlike in ShowStcode, mChkLoop is restored here even after an error.
            mChkLoop = True
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' Saving is blocked only when both the add and edit rights are N. If ChkMode of the form's
        ' caption returns A, AddData runs; any other result runs EditData.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

End Class

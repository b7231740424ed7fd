' Handles the tool-receiving document form's grid keys, adding and removing rows, proposing the
' next document number, and loading an existing document by its number. Both database methods
' choose an OleDb, SQL Server or MySQL connection and command by myDatabasetype, open myStrConn,
' and close the connection both on success and in the Catch. A document arrives either through
' TxtDocno on leave or through the Frm_seekrecvtool dialog, whose choice comes back in the shared
' myFormParameterStrA. ShowRecvtool then fills the header fields and binds the detail rows to
' GridControl. Supplier codes follow the same leave-or-search path into ShowApcode.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Partial Public Class Frm_recvtool
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter and Down both move to the next cell by sending Tab, and Up sends Shift+Tab. Down and
    ''' Up are marked handled so the grid does not also act on them, while Enter is passed on as
    ''' well. The function keys map to save (F2), delete (F3), clear (F4), print with P or D (F5,
    ''' F6), close (F9) and mode toggle (F12).
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myFrm As New Frm_language
                myFrm.Location = New Point(129, 101)
                myFrm.ShowDialog()
                ' ShowDialog does not dispose a form when it closes, so it is disposed here.
                myFrm.Dispose()
            End If
        End If
    End Sub
    Private Sub BtnAdditem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditem.Click

        ' mChkLoop stays False while the rows are rewritten and becomes True again only after
        ' Calcalatecost has run.
        mChkLoop = False
        GridView.AddNewRow()

        ' With n rows counted, the loop runs n times, writing i (1 through n) as the Item text and
        ' resetting every other column to blank or zero in the focused row.
        For i As Int32 = 1 To GridView.RowCount
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), CStr(i))
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Tooldes"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolsntype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), CDbl(0))
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), CDbl(0))
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), CDbl(0))
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), CDbl(0))
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
        Next
        Calcalatecost()
        mChkLoop = True

    End Sub
    Private Sub BtnRemoveitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitem.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)
        ' Calcalatecost runs only while rows remain; an empty grid gets a zero total set directly.
        If GridView.RowCount > 0 Then
            Call Calcalatecost()
        Else
            TxtTotalcost.Value = CDec(0)
        End If
    End Sub
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Call Rundoc()
    End Sub
    ''' <summary>
    ''' Proposes the next document number without writing to the Docno table. It reads the first
    ''' row, takes Recvtooldocref as the prefix and appends RunDigit of Recvtooldocrun plus one, so
    ''' a stored run of 41 gives the prefix followed by RunDigit(42).
    ''' </summary>
    Private Sub Rundoc()

        ' 0 selects OleDb, 1 SQL Server and 2 MySQL; ShowRecvtool uses the same mapping.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim ds As DataSet
        Dim str As String = ""
        Dim mySqldra As OleDbDataReader
        Dim mySqldrs As SqlDataReader
        Dim mySqldrm As MySqlDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            str = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = str
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Read is called first; on an empty table HasRows is False and TxtDocno keeps its
            ' text.
            If mySqldr.HasRows = True Then
                TxtDocno.Text = mySqldr.Item("Recvtooldocref") & RunDigit(mySqldr.Item("Recvtooldocrun") + 1)
            End If

            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception

            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Leaving the box with any text loads that document; blank text does nothing.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then
            Call ShowRecvtool(TxtDocno.Text)
        End If
    End Sub
    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim myfrm As New Frm_seekrecvtool
        myfrm.Location = New Point(129, 101)
        myfrm.ShowDialog(Me)
        ' The search dialog returns its choice in the shared myFormParameterStrA; a blank or
        ' spaces-only value loads nothing.
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowRecvtool(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Loads one document. The header row from Recvtoolhead fills the text fields and switches the
    ''' caption to Edit through SetMode, then the Recvtooldetail rows for the same Docno, ordered by
    ''' Item, become the grid's data source. An unknown number only closes the reader and
    ''' connection, leaving the form as it was.
    ''' </summary>
    Private Sub ShowRecvtool(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim ds As DataSet
        Dim str As String = ""
        Dim mParam As String = "@Docno"
        ' OleDb binds parameters by position with ? markers, so the name passed to AddWithValue
        ' matters only for the SQL Server and MySQL providers.
        If myDatabasetype = 0 Then mParam = "?"
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            str = "Select * From Recvtoolhead Where Docno=" & mParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = str
                .Connection = myConn
                ' myCmd is created fresh above on each call, so this is its only parameter.
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = mySqldr.Item("Docno")
                TxtRefdoc.Text = mySqldr.Item("Refdoc")
                TxtTimes.Text = mySqldr.Item("Times")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtApcode.Text = mySqldr.Item("Apcode")
                TxtAptitle.Text = mySqldr.Item("Aptitle")
                TxtApname.Text = mySqldr.Item("Apname")
                TxtApaddr1.Text = mySqldr.Item("Apaddr1")
                TxtApaddr2.Text = mySqldr.Item("Apaddr2")
                TxtAptel.Text = mySqldr.Item("Aptel")
                TxtApfax.Text = mySqldr.Item("Apfax")
                TxtTotalcost.Value = mySqldr.Item("Totalcost")
                TxtComments.Text = mySqldr.Item("Comments")
                ' The reader is closed before the adapter runs because the detail query reuses the
                ' same open connection.
                mySqldr.Close()
                Dim str1 As String = "Select * From Recvtooldetail Where Docno=" & mParam & " Order By Item "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(str1, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(str1, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(str1, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)

                ds = New DataSet
                ' Fill leaves an already open connection open, hence the explicit Close after
                ' binding.
                myAdapter.Fill(ds, "Recvtooldetail")
                GridControl.DataSource = ds.Tables("Recvtooldetail")
                myConn.Close()
            Else
                mySqldr.Close()
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
#Region "Apcode"
    ''' <summary>
    ''' Leaving a non-blank supplier code box calls ShowApcode with that code.
    ''' </summary>
    Private Sub TxtApcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtApcode.Leave
        If TxtApcode.Text.Length > 0 Then
            Call ShowApcode(TxtApcode.Text)
        End If
    End Sub
    Private Sub BtnSeekAp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekAp.Click
        Dim myfrm As New Frm_seekapcode
        myfrm.Location = New Point(129, 101)
        myfrm.ShowDialog(Me)
        ' The dialog's choice comes back through myFormParameterStrA, as in BtnSeekcode_Click.
        If Trim(myFormParameterStrA.Length) > 0 Then
            Call ShowApcode(myFormParameterStrA)
        End If
    End Sub
#End Region


End Class

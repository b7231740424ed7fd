' Sets up the empty grids of a receiving-document form and sends grid keystrokes to form actions.
' Each Set routine picks an OleDb, SqlClient or MySql connection and adapter from myDatabasetype
' and fills a DataSet from a query on Docno 'Blank'. For detail and payment it binds that table to
' a grid and adds a fixed number of numbered default rows. The shared fields myConn and myAdapter
' are replaced on each call. The focus handlers switch the form's KeyPreview off while a grid has
' focus, so the grid's own KeyDown handler deals with keys.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds GridControl to a Recvdetail table and adds nine default rows numbered 1 to 9. mChkLoop
    ''' is False for the whole load and is set back to True in Finally, whether the load succeeds or
    ''' fails.
    ''' </summary>
    Private Sub SetTempdetail()
        Dim dsTemp As DataSet
        mChkLoop = False
        Dim K As Integer
        ' The cases are 0, 1 and 2. Any other value leaves myConn as whatever it held before.
        Select Case myDatabasetype
            Case 0  'Access 
                myConn = New OleDb.OleDbConnection()
            Case 1      'SqlSever
                myConn = New SqlClient.SqlConnection()
            Case 2      'Mysql
                myConn = New MySqlConnection()
        End Select
        Dim strSql As String = ""
        ' The fill brings Recvdetail's column layout into the grid, plus any rows whose Docno is
        ' the literal text Blank.
        strSql = "Select * From Recvdetail Where Docno='" & "Blank" & "'"
        Try
            With myConn
                ' A new connection object is normally closed here. The check only matters if the
                ' Select above kept an older myConn.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0  'Access 
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                Case 1      'SqlSever
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                Case 2      'Mysql
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
            End Select
            dsTemp = New DataSet
            dsTemp.Clear()
            myAdapter.Fill(dsTemp, "Recvdetail")
            GridControl.DataSource = dsTemp.Tables("Recvdetail")
            ' The rows below are added to the in-memory DataTable through the grid, so no open
            ' connection is needed for them.
            myConn.Close()
            For K = 1 To 9
                ' AddNewRow also focuses the new row, so each SetFocusedRowCellValue call below
                ' writes into that row. On the first pass, Item is "1" and every other cell gets
                ' an empty string or zero.
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Item"), CStr(K))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                ' Stitem and Stcut are seeded with integer 0, and the amount columns further down
                ' with 0.0. The other columns are seeded with empty strings.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)

                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stset"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
            Next
            ' Puts focus back on row 1 after the loop, which would otherwise leave the ninth row
            ' focused.
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as SetTempdetail, but for Recvpay in GridControl1. It adds 24 rows, each with
    ''' Paytype "1" and Paymoney 0.0.
    ''' </summary>
    Private Sub SetTemppay()
        Dim dsTemp As DataSet
        mChkLoop = False
        Dim K As Integer
        Select Case myDatabasetype
            Case 0  'Access 
                myConn = New OleDb.OleDbConnection()
            Case 1      'SqlSever
                myConn = New SqlClient.SqlConnection()
            Case 2      'Mysql
                myConn = New MySqlConnection()
        End Select
        Dim strSql As String = ""
        strSql = "Select * From Recvpay Where Docno='" & "Blank" & "'"
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0  'Access 
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                Case 1      'SqlSever
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                Case 2      'Mysql
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
            End Select
            dsTemp = New DataSet
            dsTemp.Clear()
            myAdapter.Fill(dsTemp, "Recvpay")
            GridControl1.DataSource = dsTemp.Tables("Recvpay")
            myConn.Close()
            ' K also supplies the Item text, so the rows are numbered "1" through "24".
            For K = 1 To 24
                GridViewRecvpay.AddNewRow()
                GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Item"), CStr(K))
                GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Paytype"), "1")
                GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Part"), "")
                GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Accnumber"), "")
                GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Accdays"), "")
                GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Paymoney"), 0.0)
            Next
            GridViewRecvpay.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The connection is closed here on the error path and after the loop on the success
            ' path.
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Loads Recvrefer rows into the form-level dsRecvrefer and binds nothing to a grid.
    ''' </summary>
    Private Sub SetRecvrefer()

        Select Case myDatabasetype
            Case 0  'Access 
                myConn = New OleDb.OleDbConnection()
            Case 1      'SqlSever
                myConn = New SqlClient.SqlConnection()
            Case 2      'Mysql
                myConn = New MySqlConnection()
        End Select
        Dim strSql As String = ""
        strSql = "Select * From Recvrefer  Where Docno='" & "Blank" & "' "
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0  'Access 
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                Case 1      'SqlSever
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                Case 2      'Mysql
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
            End Select
            ' A new DataSet replaces the old one on every call. If Open throws, dsRecvrefer keeps
            ' its previous value; if Fill throws, it is left as this new DataSet.
            dsRecvrefer = New DataSet()
            myAdapter.Fill(dsRecvrefer, "Recvrefer")


        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' KeyPreview True lets the form see keys before its controls. Turning it off while the detail
    ''' grid has focus keeps form-level key handling from also acting on keys the grid processes.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        KeyPreview = False
    End Sub

    ''' <summary>
    ''' Turns form-level key preview back on once focus leaves the detail grid.
    ''' </summary>
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Same KeyPreview switch as for GridView, applied to the payment grid.
    ''' </summary>
    Private Sub GridViewRecvpay_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewRecvpay.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewRecvpay_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewRecvpay.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Remaps navigation keys and dispatches the form's function-key commands while the detail grid
    ''' has focus.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Sending Tab moves to the next cell, so Enter and Down advance across cells rather
            ' than straight down a row.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' "+{Tab}" is Shift+Tab, which moves back one cell.
            SendKeys.SendWait("+{Tab}")
        Else
            ' Each key test runs separately, but e.KeyCode holds one key, so at most one function
            ' key acts per press.
            If e.KeyCode = Keys.F2 Then     'F2  SaveData
                Call SaveData()
            End If
            If e.KeyCode = Keys.F3 Then     'F3 DeleteData
                Call DeleteData()
            End If
            If e.KeyCode = Keys.F4 Then     'F4 ClearText
                Call ClearText()
            End If
            If e.KeyCode = Keys.F5 Then     'F5 
                ' F5 and F6 both call PrintData, passing "P" and "D" respectively.
                Call PrintData("P")
            End If
            If e.KeyCode = Keys.F6 Then     'F6 
                Call PrintData("D")
            End If
            If e.KeyCode = Keys.F9 Then     'F9 Close
                Me.Close()
            End If
            If e.KeyCode = Keys.F12 Then     'F12  SwicthMode 
                ' The caption is replaced with whatever SwitchMode returns for the current
                ' caption.
                Me.Text = SwitchMode(Me.Text)
            End If
            ' In VB, = binds tighter than And, so this reads e.Control And (e.KeyCode = Keys.L): Ctrl
            ' held and L pressed.
            If (e.Control And e.KeyCode = Keys.L) Then      'ctrl+L
                ' The language dialog opens only when myVersion is anything other than "SS".
                If myVersion <> "SS" Then
                    ' The shared variable is set before the dialog opens, so Frm_language can read
                    ' this form's name.
                    myFormParameterStrA = Me.Name
                    Dim frm As New Frm_language
                    frm.Location = New Point(129, 101)

                    ' ShowDialog blocks until the dialog closes, and the dialog is then disposed.
                    frm.ShowDialog()
                    frm.Dispose()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same key handling as GridView_KeyDown, for the payment grid.
    ''' </summary>
    Private Sub GridViewRecvpay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewRecvpay.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then     'F2  SaveData
                Call SaveData()
            End If
            If e.KeyCode = Keys.F3 Then     'F3 DeleteData
                Call DeleteData()
            End If
            If e.KeyCode = Keys.F4 Then     'F4 ClearText
                Call ClearText()
            End If
            If e.KeyCode = Keys.F5 Then     'F5 
                Call PrintData("P")
            End If
            If e.KeyCode = Keys.F6 Then     'F6 
                Call PrintData("D")
            End If
            If e.KeyCode = Keys.F9 Then     'F9 Close
                Me.Close()
            End If
            If e.KeyCode = Keys.F12 Then     'F12  SwicthMode 
                Me.Text = SwitchMode(Me.Text)
            End If
            ' As in the detail grid's handler, this runs only with Ctrl held, and only outside the
            ' "SS" version.
            If (e.Control And e.KeyCode = Keys.L) Then      'ctrl+L
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim frm As New Frm_language
                    frm.Location = New Point(129, 101)

                    frm.ShowDialog()
                    frm.Dispose()
                End If
            End If
        End If
    End Sub

End Class

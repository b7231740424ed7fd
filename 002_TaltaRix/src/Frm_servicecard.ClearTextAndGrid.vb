' Sets up the service card form: clearing it, binding its two grids, adding and removing items,
' and finding card numbers. ClearText resets the header fields and then calls
' SetServicecarddetail, which reopens the shared connection and rebinds the detail and person
' grids to freshly filled tables. BtnAutorun and Rundoc build a new card number from the Docno
' table. TxtCardno_Leave and the seek dialog both pass a card number to ShowServicecardhead. The
' mChkLoop flag is cleared while code fills fields or cells and set again afterwards, and
' KeyPreview is turned off while the grid has focus.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns

Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    '
    '========================================================================
    '
    '
    '========================================================================
    '
    Private Sub Frm_servicecard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is marked handled at form level so it does nothing here; this only sees keys while
        ' KeyPreview is on, which GridView_GotFocus turns off.
        If e.KeyChar = Chr(13) Then                                       ' Key Enter
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Puts the form back into Add mode with blank or default values, in an order that keeps change
    ''' handlers quiet until the end.
    ''' </summary>
    Private Sub ClearText()
        ' The title comes from SetMode applied to mFormtext with the "Add" mode.
        Me.Text = SetMode(mFormtext, "Add")
        ' Cleared so handlers that test mChkLoop skip their work while the fields are reset; set
        ' again on the last line.
        mChkLoop = False
        TxtCardno.Text = ""
        TxtRefno.Text = ""
        TxtArcode.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtArtel.Text = ""
        TxtArfax.Text = ""
        TxtArmobile.Text = ""
        TxtAremail.Text = ""
        TxtArcontact.Text = ""
        TxtPart1.Text = ""
        TxtPart2.Text = ""
        TxtPart3.Text = ""
        TxtPart4.Text = ""
        TxtPart5.Text = ""
        TxtBegincontract.DateTime = DateTime.Now
        TxtEndcontract.DateTime = DateTime.Now
        ComboServicepaytype.SelectedIndex = 0
        ' mySetTax is taken as one-based, so a setting of "2" selects combo index 1.
        ComboTaxtype.SelectedIndex = CInt(mySetTax) - 1
        TxtTotalamount.Value = 0
        TxtComments.Text = ""
        TxtCondition.Text = ""
        TxtBeginmonth.Text = ""
        TxtBeginyear.Text = ""
        TxtEndmonth.Text = ""
        TxtEndyear.Text = ""
        TxtDate.Text = ""
        ' Rebinds both grids to new tables, which drops any rows from the previous card.
        SetServicecarddetail()
        ' Marks the card number as typed, not auto-run; BtnAutorun sets it to "Y".
        mChkrundoc = "N"
        TabControl.SelectedTab = TabPage1
        TxtCardno.Focus()
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Builds a connection of the type chosen by myDatabasetype, then fills both grids and the two
    ''' in-memory person copies from fixed queries.
    ''' </summary>
    Private Sub SetServicecarddetail()                      ' Set Grid
        '
        ' Connect Database
        If myDatabasetype = 0 Then
            myConn = New OleDb.OleDbConnection
        ElseIf myDatabasetype = 1 Then
            myConn = New SqlClient.SqlConnection
        ElseIf myDatabasetype = 2 Then
            myConn = New MySql.Data.MySqlClient.MySqlConnection
        End If
        Try
            ' myConn is shared with other methods, so an open connection is closed before its
            ' connection string is replaced.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim mDsgrid As DataSet
            Dim mStrCommand As String
            '
            ' Table Servicecarddetail
            mStrCommand = "Select * From Servicecarddetail Where Cardno='XXXXBlankXXXX' "
            If myDatabasetype = 0 Then
                myAdapter = New OleDb.OleDbDataAdapter()
                myAdapter.SelectCommand = New OleDb.OleDbCommand(mStrCommand, myConn)
            ElseIf myDatabasetype = 1 Then
                myAdapter = New SqlClient.SqlDataAdapter()
                myAdapter.SelectCommand = New SqlClient.SqlCommand(mStrCommand, myConn)
            ElseIf myDatabasetype = 2 Then
                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mStrCommand, myConn)
            End If
            mDsgrid = New DataSet
            ' Fill names the table, so Tables("Servicecarddetail") below finds it.
            myAdapter.Fill(mDsgrid, "Servicecarddetail")
            GridControl.DataSource = mDsgrid.Tables("Servicecarddetail")
            '
            mStrCommand = "Select * From Servicecardperson Where Cardno='XXXXBlankXXXX' "
            If myDatabasetype = 0 Then
                myAdapter = New OleDb.OleDbDataAdapter()
                myAdapter.SelectCommand = New OleDb.OleDbCommand(mStrCommand, myConn)
            ElseIf myDatabasetype = 1 Then
                myAdapter = New SqlClient.SqlDataAdapter()
                myAdapter.SelectCommand = New SqlClient.SqlCommand(mStrCommand, myConn)
            ElseIf myDatabasetype = 2 Then
                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mStrCommand, myConn)
            End If
            mDsgrid = New DataSet
            myDsPerson = New DataSet                             ' for Memory Table
            myDsPersonTemp = New DataSet                         ' for Memory Table
            ' Each Fill runs the query again into its own DataSet, so the bound grid table and the
            ' two copies are separate tables that change independently.
            myAdapter.Fill(mDsgrid, "Servicecardperson")
            myAdapter.Fill(myDsPerson, "Servicecardperson")
            myAdapter.Fill(myDsPersonTemp, "Servicecardperson")
            GridControlPerson.DataSource = mDsgrid.Tables("Servicecardperson")
            myConn.Close()
        Catch ex As Exception
            ' On failure the message is prefixed with mErrorMsg and the grids keep whatever
            ' binding they had before.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub GridView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        If mChkLoop = False Then Return
    End Sub
    Private Sub GridView_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' While the grid has focus the form's key handler is bypassed, so Enter reaches the grid
        ' editor instead of being swallowed.
        KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        ' Cleared so CellValueChanged, which returns at once when mChkLoop is False, ignores the
        ' cells set in code below.
        mChkLoop = False
        GridView.AddNewRow()
        ' Items is set from the view's row count at this moment, so numbering follows how many
        ' rows are already shown.
        GridView.SetFocusedRowCellValue(GridView.Columns("Items"), GridView.RowCount)
        GridView.SetFocusedRowCellValue(GridView.Columns("Dayappoint"), DateTime.Now)
        GridView.SetFocusedRowCellValue(GridView.Columns("Dayservice"), DateTime.Now)
        GridView.SetFocusedRowCellValue(GridView.Columns("Description"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Moneytype"), "Y")
        GridView.SetFocusedRowCellValue(GridView.Columns("Refsaleno"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Servicemoney"), 0.0)
        GridView.SetFocusedRowCellValue(GridView.Columns("Status"), "N")
        ' Starting a second new row ends editing of the filled one; the empty row just started is
        ' then deleted, leaving only the filled row.
        GridView.AddNewRow()
        GridView.DeleteRow(GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub
    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        ' Deletes the focused row as it is; remaining rows keep their Items numbers.
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub
    ''' <summary>
    ''' Reads the document-number row and writes the next card number into TxtCardno.
    ''' </summary>
    Private Sub Rundoc()
        '
        If myDatabasetype = 0 Then
            myCmd = New OleDb.OleDbCommand()
        ElseIf myDatabasetype = 1 Then
            myCmd = New SqlClient.SqlCommand()
        ElseIf myDatabasetype = 2 Then
            myCmd = New MySql.Data.MySqlClient.MySqlCommand()
        End If
        ' myCmd is created first, so it exists even when auto-run is turned off and the method
        ' returns early.
        If myRunDoc = "N" Then Return
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim mStrCommand As String
            '
            mStrCommand = "Select * From Docno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStrCommand
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            '
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The prefix is joined to RunDigit of the stored counter plus one, so a Cardnorun
                ' of 41 passes 42 to RunDigit.
                TxtCardno.Text = mySqldr.Item("Cardnoref") & RunDigit(mySqldr.Item("Cardnorun") + 1)
                myConn.Close()
            End If
            mySqldr.Close()
            myConn.Close()
            '
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub TxtCardno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCardno.Leave
        ' An empty box loads nothing, so tabbing out of a cleared form leaves it blank.
        If Me.TxtCardno.Text.Length > 0 Then
            ShowServicecardhead(TxtCardno.Text)
        End If
    End Sub
    Private Sub BtnSeekCardno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekCardno.Click
        Dim mFrmseek As New Frm_seekservicecard
        ' The seek dialog is placed at a fixed position relative to the screen or owner, per its
        ' StartPosition.
        mFrmseek.Location = New Point(129, 101)
        ' myFormParameterStrA is the shared value the seek dialog fills with the chosen card
        ' number; it is cleared first so a value left from an earlier lookup is not loaded again.
        myFormParameterStrA = ""
        mFrmseek.ShowDialog(Me)
        ' This runs after the dialog closes only when a card number was chosen, so a dialog
        ' closed without a choice leaves the current card as it is.
        If myFormParameterStrA.Length > 0 Then
            ShowServicecardhead(myFormParameterStrA)
        End If
    End Sub

End Class

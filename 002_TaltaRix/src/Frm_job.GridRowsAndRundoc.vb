' Handles grid row editing, document numbering and document lookup for the job form. Function keys
' pressed in the status and doclink grids go to the same save, delete, clear, print, close and
' mode-switch routines. Each add button appends a row and fills default cell values, with mChkLoop
' set to False for the duration and back to True at the end. Remove buttons delete the focused
' row; only the item grid then recalculates totals, or zeroes them once it is empty. Autorun
' builds the next number from the Docno table, and leaving the number box or closing the seek
' dialog loads a document through ShowDoc.
Imports DevExpress.XtraGrid
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors

Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F2 saves, F3 deletes, F4 clears, F5 and F6 call PrintData with "P" and "S", F9 closes the
    ''' form, and F12 replaces the title with SwitchMode's result; any other key is ignored.
    ''' </summary>
    Private Sub GridViewStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewStatus.KeyDown
        If e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("S")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' With KeyPreview off, the form stops seeing key presses before the doclink grid, so the
    ''' grid's own KeyDown handler deals with them alone; LostFocus switches preview back on.
    ''' </summary>
    Private Sub GridViewDoclink_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDoclink.GotFocus
        KeyPreview = False
    End Sub
    Private Sub GridViewDoclink_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDoclink.LostFocus
        KeyPreview = True
    End Sub
    ''' <summary>
    ''' Uses the same key map as the status grid, so both grids behave alike when they have focus.
    ''' </summary>
    Private Sub GridViewDoclink_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDoclink.KeyDown
        If e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("S")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' mChkLoop is False while defaults are written and becomes True again only after the totals
    ''' are recalculated.
    ''' </summary>
    Private Sub BtnAdditem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditem.Click
        mChkLoop = False
        GridView.AddNewRow()
        ' RowCount is read once, after AddNewRow, and fixes how many passes run; if it reads 3,
        ' Item receives "1", "2" and "3" in turn, each written to whichever row is focused at that
        ' moment.
        For i As Integer = 1 To GridView.RowCount
            ' Item holds the pass counter as text, so the value left in a row depends on which
            ' pass last wrote to it while it had focus.
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), CStr(i))
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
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
            GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Docref"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Docrefno"), "")
            ' Each pass ends by adding a row and deleting whichever row is then focused, before
            ' the next pass writes its values.
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
        Next
        ' Totals are refreshed through CalTempall and CalTaxPaytype; CalculateCost is not called
        ' here, although removal calls it.
        CalTempall()
        CalTaxPaytype()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Removes only the focused row, and totals are either recomputed or cleared afterwards.
    ''' </summary>
    Private Sub BtnRemoveitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitem.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)
        ' With rows left, temporary totals, cost and tax are recalculated in that order; with none
        ' left, there is nothing to sum, so the total boxes are set to zero directly.
        If GridView.RowCount > 0 Then
            CalTempall()
            CalculateCost()
            CalTaxPaytype()
        Else
            TxtReducepercent.Value = 0D
            TxtTotalreduce.Value = 0D
            TxtTotalamount.Value = 0D
            TxtTotalall.Value = 0D
            TxtTotaltax.Value = 0D
            TxtTotaltrade.Value = 0D
        End If
    End Sub

    ''' <summary>
    ''' Works like the item add button but without an Item counter, and it triggers no total
    ''' recalculation.
    ''' </summary>
    Private Sub BtnAdditemPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemPerson.Click
        mChkLoop = False
        GridViewPerson.AddNewRow()
        For i As Integer = 1 To GridViewPerson.RowCount
            GridViewPerson.SetFocusedRowCellValue(GridViewPerson.Columns("Personcode"), "")
            GridViewPerson.SetFocusedRowCellValue(GridViewPerson.Columns("Personname"), "")
            GridViewPerson.SetFocusedRowCellValue(GridViewPerson.Columns("Labor"), 0)
            GridViewPerson.SetFocusedRowCellValue(GridViewPerson.Columns("Commition"), 0)
            GridViewPerson.AddNewRow()
            GridViewPerson.DeleteRow(GridViewPerson.FocusedRowHandle)
        Next
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveitemPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitemPerson.Click
        GridViewPerson.DeleteRow(GridViewPerson.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' New status rows take the current date and time for Jobday and TimenowPlus for Jobtime, with
    ''' blank text for the other columns.
    ''' </summary>
    Private Sub BtnAdditemStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemStatus.Click
        mChkLoop = False
        GridViewStatus.AddNewRow()
        For i As Integer = 1 To GridViewStatus.RowCount
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobday"), DateTime.Now)
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobtime"), TimenowPlus())
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobstatus"), "")
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), "")
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Reftype"), "")
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Refdoc"), "")
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobpersoncode"), "")
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobpersonname"), "")
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Machinelocationcode"), "")
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Machinelocationdes"), "")
            GridViewStatus.AddNewRow()
            GridViewStatus.DeleteRow(GridViewStatus.FocusedRowHandle)
        Next
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveitemStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitemStatus.Click
        GridViewStatus.DeleteRow(GridViewStatus.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Joblinkitem is filled from the pass counter, the same way Item is in the item grid.
    ''' </summary>
    Private Sub BtnAdditemDoclink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemDoclink.Click
        mChkLoop = False
        GridViewDoclink.AddNewRow()
        For i As Integer = 1 To GridViewDoclink.RowCount
            GridViewDoclink.SetFocusedRowCellValue(GridViewDoclink.Columns("Joblinkitem"), CStr(i))
            GridViewDoclink.SetFocusedRowCellValue(GridViewDoclink.Columns("Joblinkdes"), "")
            GridViewDoclink.SetFocusedRowCellValue(GridViewDoclink.Columns("Joblinkfilepath"), "")
            GridViewDoclink.AddNewRow()
            GridViewDoclink.DeleteRow(GridViewDoclink.FocusedRowHandle)
        Next
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveitemDoclink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitemDoclink.Click
        GridViewDoclink.DeleteRow(GridViewDoclink.FocusedRowHandle)
    End Sub
    ''' <summary>
    ''' Switches the title to add mode from mFormtext and sets mChkrundoc to "Y" before generating
    ''' the number.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub

    ''' <summary>
    ''' Does nothing when myRunDoc is "N"; otherwise it reads the numbering settings and puts the
    ''' next job number into TxtDocno.
    ''' </summary>
    Private Sub Rundoc()
        If myRunDoc = "N" Then Exit Sub
        Dim mySql As String
        ' 0 selects OleDb, 1 selects SQL Server and 2 selects MySQL; any other value keeps the
        ' previous connection and command objects.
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
        mySql = ""
        Try
            With myConn
                ' Closes an open connection first, because ConnectionString cannot be replaced on
                ' an open connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader()
            End With
            ' Read is called before HasRows is checked, and only the first Docno row is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The stored run value plus one goes through RunDigit and is appended to the
                ' prefix; a prefix P with run 41 gives P followed by RunDigit(42). Docno is only
                ' read here, not updated.
                TxtDocno.Text = mySqldr.Item("Jobnodocref") & RunDigit(CInt(mySqldr.Item("Jobnodocrun") + 1))
            End If
            myConn.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' An empty box triggers no lookup, so leaving the field blank keeps the form as it is.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then ShowDoc(TxtDocno.Text)
    End Sub

    ''' <summary>
    ''' The seek dialog opens modally at a fixed screen position and is disposed before the lookup
    ''' runs.
    ''' </summary>
    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim myfrm As New Frm_seekjob
        myfrm.Location = New Point(129, 101)
        myfrm.ShowDialog(Me)
        myfrm.Dispose()
        ' ShowDoc is called with myFormParameterStrA after the dialog closes, whatever the
        ' dialog's outcome.
        ShowDoc(myFormParameterStrA)
    End Sub
End Class

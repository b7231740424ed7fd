' Loads the current user's rights for this form and disables toolbar buttons to match, maps
' keyboard shortcuts to the form's actions, resets the entry fields and rebuilds a blank 15-row
' detail grid, and recalculates row values when grid cells change. Each data method builds its own
' myConn from myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL) and myStrConn. The shared flag
' mChkLoop must be False while code writes grid cells, so that GridView_CellValueChanged does not
' react to those writes; ClearText and SetTemp switch it off and back on around their work.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Views.Base.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the provider classes for myDatabasetype, then reads the Permission row that matches
    ''' myUserCode and this form's Name.
    ''' </summary>
    Private Sub CleckPermission()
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
        Dim mSql As String = ""
        Dim mFormname As String = Me.Name
        Dim myColumnitem As String
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The placeholders are named, but OleDb binds parameters by position, so the
            ' AddWithValue calls must stay in the same order as the placeholders.
            mSql = "Select * From Permission Where Usercode=@Usercode "
            mSql = mSql & "And Formname=@Formname"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader()
            End With

            ' Only the first matching row is used. If none matches, the m-flags keep their earlier
            ' values and no button is disabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                myColumnitem = "Canopen"
                ' Values are upper-cased so that a stored "n" also counts as "N". Anything else,
                ' including an empty or DBNull value (which ToString turns into ""), leaves the
                ' right granted.
                mCanopen = mySqldr.Item(myColumnitem).ToString.ToUpper
                myColumnitem = "Canadd"
                mCanadd = mySqldr.Item(myColumnitem).ToString.ToUpper
                myColumnitem = "Canedit"
                mCanedit = mySqldr.Item(myColumnitem).ToString.ToUpper
                myColumnitem = "Candelete"
                mCandelete = mySqldr.Item(myColumnitem).ToString.ToUpper
                myColumnitem = "Canprint"
                mCanprint = mySqldr.Item(myColumnitem).ToString.ToUpper
                myColumnitem = "Candesign"
                mCandesign = mySqldr.Item(myColumnitem).ToString.ToUpper

                ' Save stays enabled if either adding or editing is allowed; for example, Canadd
                ' "Y" with Canedit "N" keeps it on.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                ' A Canopen of "N" only closes the connection here, which the next step does
                ' anyway. No control is disabled for it.
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed in child controls reach this handler only when the form's KeyPreview is set.
    ''' </summary>
    Private Sub Frm_open_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab. Up sends Shift+Tab, since "+" means
        ' Shift in SendKeys syntax.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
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
        ElseIf e.Control = True And e.KeyCode = Keys.L Then
            ' The form name is passed to Frm_language through the shared myFormParameterStrA
            ' before the modal dialog opens. Nothing happens when myVersion is "SS".
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim mForm As New Frm_language
                mForm.Location = New Point(129, 101)
                mForm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_open_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter has already been turned into a Tab in KeyDown, so the character is marked handled
        ' and not passed on to the focused control.
        If e.KeyChar = Chr(Keys.Enter) Then e.Handled = True
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Returns the form to Add mode. mChkLoop is held False so that resetting fields and rebuilding
    ''' the grid trigger no lookups or recalculation.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        BtnAdjust.Visible = False
        TxtDocno.Text = ""
        TxtDays.DateTime = System.DateTime.Now
        TxtTimes.Text = Timenow()
        ' SelectedIndex 0 needs the combo to hold at least one item, or setting it throws.
        ComboOpentype.SelectedIndex = 0
        TxtJobNo.Text = ""
        TxtArcode.Text = ""
        TxtArname.Text = ""
        TxtArtel.Text = ""
        TxtPersoncode.Text = ""
        TxtPersonname.Text = ""
        ComboKeeptype.SelectedIndex = 0
        TxtCarcode.Text = ""
        TxtCarregno.Text = ""
        TxtTotalcost.Value = 0

        TxtComments.Text = ""

        ' SetTemp sets mChkLoop back to True in its Finally block, so the final assignment below
        ' only confirms it.
        SetTemp()
        mChkrundoc = "N"
        TxtDocno.Focus()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Replaces the grid's data source with a fresh Opendetail table and appends 15 default rows.
    ''' </summary>
    Private Sub SetTemp()
        mChkLoop = False
        Dim mDataSet As DataSet
        Dim mSql As String
        Dim i As Integer

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        mSql = ""
        ' The 'Blank' document number is used so the fill brings back the Opendetail columns. An
        ' empty result still gives a table with its schema, but any rows stored under that Docno
        ' would be loaded as well.
        mSql = "Select * From Opendetail Where Docno='Blank'"

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)

                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)

                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)

            End Select
            mDataSet = New DataSet
            myAdapter.Fill(mDataSet, "Opendetail")
            GridControl.DataSource = mDataSet.Tables("Opendetail")
            ' Each AddNewRow focuses the new row, so every SetFocusedRowCellValue writes into it.
            ' Item numbers run from 1 to 15.
            For i = 1 To 15
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Item"), i)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0.00)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0.00)

                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")

                ' New rows start with quantity 1, Openstatus "PR" and Recvstatus "-". Numeric
                ' fields start at 0 and text fields at "".
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.00)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.00)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.00)
                GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.00)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.00)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), 0.00)
                GridView.SetFocusedRowCellValue(GridView.Columns("Openstatus"), "PR")
                GridView.SetFocusedRowCellValue(GridView.Columns("Recvstatus"), "-")
                GridView.SetFocusedRowCellValue(GridView.Columns("Returnquan"), 0.00)
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0.00)

                GridView.SetFocusedRowCellValue(GridView.Columns("Stockstatus"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), "")

            Next i
            ' Focus is left on the top row for the user's first entry.
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
            ' The Finally block closes the connection again even after a successful close; a
            ' repeated Close on an ADO.NET connection does not throw.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Matching is on the column's Name property, so renaming a grid column in the designer stops
    ''' its branch from running.
    ''' </summary>
    Private Sub GridView_CellValueChanged(
        ByVal sender As Object,
        ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged

        ' Skips writes made by code while the flag is off, which also prevents the handler from
        ' re-entering itself.
        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "Stcode" Then
            Dim mStcode As String = CStr(e.Value)
            ' A code that trims to "-" skips the stock lookup.
            If Trim(mStcode) <> "-" Then ShowSeekStcode(mStcode)
        End If

        If e.Column.Name = "Locationmain" Then
            Dim mLocationmain As String = CStr(e.Value)
            ShowLocationfirst(mLocationmain)
        End If

        If e.Column.Name = "SN" Then
            Dim mSN As String = CStr(e.Value)
            ShowStSN(mSN)
        End If

        If e.Column.Name = "Quan" Then
            Dim mQuan As Decimal = CDec(e.Value)
            ' Rows whose SNtype is "Y" are limited to a quantity of 1. Entering 3 shows mChkSNQuan
            ' and resets Quan to 1 with the flag off, then exits before Cutquan or the cost is
            ' recalculated.
            If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                If mQuan > 1 Then
                    MessageBox.Show(mChkSNQuan, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    mChkLoop = False
                    GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)
                    mChkLoop = True
                    Exit Sub
                End If
            End If
            Dim mStcut As Decimal = CDec(GridView.GetFocusedRowCellValue("Stcut"))
            mQuan = CDec(GridView.GetFocusedRowCellValue("Quan"))
            ' Cutquan is Quan times Stcut; for example, Quan 4 with Stcut 0.25 gives 1.00. After
            ' that, CalculateCost runs.
            Dim mCutquan As Decimal = mQuan * mStcut
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mCutquan)
            CalculateCost()
        End If

        If e.Column.Name = "Cost" Then
            ' Sumcost is Quan times Cost; for example, 2 × 15.50 gives 31.00. The flag stays off
            ' so that writing Sumcost does not re-enter this handler.
            mChkLoop = False
            Dim mSumcost As Decimal = 0.00
            mSumcost = CDec(GridView.GetFocusedRowCellValue("Quan")) * CDec(GridView.GetFocusedRowCellValue("Cost"))
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), mSumcost)
            ' The total summary is refreshed first, so the Sumcost column's summary value includes
            ' this row before it is copied into TxtTotalcost.
            GridView.UpdateTotalSummary()

            TxtTotalcost.Value = CDec(Sumcost.SummaryItem.SummaryValue)
            mChkLoop = True
        End If
    End Sub

End Class

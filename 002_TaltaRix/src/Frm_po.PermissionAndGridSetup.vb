' Sets up a purchase-order form: it applies the current user's permissions to the toolbar, resets
' the header fields and rebuilds an empty 12-line detail grid, and recalculates line amounts and
' tax as grid cells are edited. Every database routine chooses its OleDb, SQL Server or MySQL
' classes from myDatabasetype and reuses the shared myConn, myCmd and myAdapter fields, opening
' and closing the connection within the call. The shared mChkLoop flag gates the grid's change
' handler, so rows filled by code do not trigger recalculation.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Partial Public Class Frm_po
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the Permission row for the current user and this form's Name and disables toolbar
    ''' buttons whose flag is "N". Flags are upper-cased first, so "n" also counts as denied. If no
    ''' row matches, every button keeps its designer state.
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
        Dim mStrCmd As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds parameters by position, not by name, so the two AddWithValue calls below
            ' must stay in the same order as the "?" markers.
            If myDatabasetype = 0 Then
                mStrCmd = "Select * From Permission Where Usercode=? "
                mStrCmd = mStrCmd & "And Formname=?"
            Else
                mStrCmd = "Select * From Permission Where Usercode=@Usercode "
                mStrCmd = mStrCmd & "And Formname=@Formname"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStrCmd
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first matching row before any Item access. Only that first row is
            ' used if duplicates exist.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save is disabled only when both adding and editing are denied. A user allowed
                ' either one still needs Save.
                If mCanadd = "N" And mCanedit = "N" Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = "N" Then
                    ToolStripDel.Enabled = False
                End If
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False

                End If
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
#Region "Clear Text"
    ''' <summary>
    ''' Puts the form back into Add mode with blank header fields, default dates and tax rate, a
    ''' fresh detail grid and an empty reference table. Clearing mChkLoop stops the grid's change
    ''' handler from firing while fields are reset.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtDocno.Text = ""
        TxtRefdoc.Text = ""
        TxtDays.DateTime = Now
        ' The time is filled from Timenow rather than formatted here.
        TxtTimes.Text = Timenow()

        TxtRefdoc.Text = ""

        TxtApcode.Text = ""
        TxtAptitle.Text = ""
        TxtApname.Text = ""
        TxtApaddr1.Text = ""
        TxtApaddr2.Text = ""
        TxtAptel.Text = ""
        TxtApfax.Text = ""
        TxtAptaxid.Text = ""
        TxtApbranchcode.Text = ""
        ComboBuytype.SelectedIndex = 0
        TxtDateline.DateTime = Now
        TxtSendday.DateTime = Now
        TxtTaxrate.Value = myTaxrate
        TxtTotalamount.Value = 0
        TxtReducepercent.Value = 0
        TxtTotalreduce.Value = 0
        TxtTotalall.Value = 0
        TxtTotaltrade.Value = 0
        TxtTotaltax.Value = 0
        TxtComments.Text = ""
        ' SetPodetail sets mChkLoop back to True in its Finally block, so the handler is already
        ' live again when ComboTaxtype changes below.
        SetPodetail()
        SetPorefer()
        ' mySetTax is one-based and the combo index is zero-based. For example, a setting of "2"
        ' selects index 1.
        ComboTaxtype.SelectedIndex = CInt(mySetTax) - 1
        ' "N" marks the document number as not yet produced by the running-number routine.
        mChkrundoc = "N"

        ' mChkLoop is set True again last, after focus moves, so nothing done during the reset can
        ' start the recalculation.
        TxtDocno.Focus()
        mChkLoop = True
    End Sub
#End Region
#Region "SetPodetail"
    ''' <summary>
    ''' Binds the grid to an empty Podetail table and adds 12 default lines. mChkLoop stays False
    ''' throughout, so each SetFocusedRowCellValue leaves the totals alone.
    ''' </summary>
    Private Sub SetPodetail()
        mChkLoop = False
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim icount As Integer
        Dim mSql As String = ""
        Dim dsTemp As DataSet
        ' The literal Docno 'Blank' is used to fetch the table's columns and, as intended, no
        ' rows. This gives the grid a correctly typed DataTable to add rows into.
        mSql = "Select * From Podetail Where Docno='Blank'"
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
            dsTemp = New DataSet
            myAdapter.Fill(dsTemp, "Podetail")
            GridControl.DataSource = dsTemp.Tables("Podetail")

            ' Each new row is numbered 1 to 12 in Item and gets Quan 1, with every other amount
            ' set to zero and every text column set to an empty string.
            For icount = 1 To 12
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Item"), icount)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")

                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
            Next
            GridView.MoveFirst()

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "SetPorefer"
    ''' <summary>
    ''' Loads an empty Porefer table into the shared dsPorefer dataset using the same 'Blank' schema
    ''' query. Nothing is bound here; the dataset is only replaced, so any reference rows gathered
    ''' for the previous document are discarded.
    ''' </summary>
    Private Sub SetPorefer()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim mSql As String = ""
        mSql = "Select * From Porefer  Where Docno='Blank' "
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
            dsPorefer = New DataSet
            myAdapter.Fill(dsPorefer, "Porefer")

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "Grid Viwe"
#Region "Gridview Cell Value Changed"
    ''' <summary>
    ''' Recalculates after a user edit. It branches on the edited column, updates the dependent cell
    ''' in the focused row, then calls Caldataitem and CalTax so the line and document totals
    ''' follow. When mChkLoop is False, code-driven changes are ignored.
    ''' </summary>
    Private Sub GridView_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        Dim mStcode As String
        Dim mQuan, mAddquan, mCut, mReduceitempercent, mSumcost, mReduceitem As Decimal
        If mChkLoop = False Then Exit Sub

        ' A new stock code is looked up first, then cost, line amounts and tax are worked out in
        ' that order. Each step uses values the one before it filled in.
        If e.Column.Name = "Stcode" Then
            mStcode = e.Value
            ShowStcode(mStcode, 1)
            CalculateCost()
            Caldataitem()
            CalTax()
        End If
        If e.Column.Name = "Quan" Then
            mCut = GridView.GetFocusedRowCellValue("Stcut")
            mQuan = GridView.GetFocusedRowCellValue("Quan")
            ' Addquan is the quantity scaled by the item's Stcut. For example, Quan 3 with Stcut
            ' 12 gives Addquan 36.
            mAddquan = mQuan * mCut
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), mAddquan)
            Caldataitem()
            CalTax()
        End If
        If e.Column.Name = "Cost" Then
            Caldataitem()
            CalTax()
        End If
        If e.Column.Name = "Reduceitempercent" Then
            mReduceitempercent = GridView.GetFocusedRowCellValue("Reduceitempercent")
            mSumcost = GridView.GetFocusedRowCellValue("Sumcost")
            ' The percentage is turned into an amount off the line's Sumcost. For example, Sumcost
            ' 500 at 10 percent gives Reduceitem 50.
            mReduceitem = (mSumcost * mReduceitempercent) / 100
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), mReduceitem)
            Caldataitem()
            CalTax()
        End If
        ' A discount amount typed in directly is used as is; the percentage column is not worked
        ' back from it.
        If e.Column.Name = "Reduceitem" Then
            Caldataitem()
            CalTax()
        End If
    End Sub
#End Region
#Region "Gridview Gotfocus Lostfocus"
    ''' <summary>
    ''' Form-level key preview is turned off while the grid has focus, so keys typed into cells
    ''' reach the grid editor instead of the form's key handlers. LostFocus turns it back on.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub
#End Region
#End Region
#Region "PictureBox"
#Region "PictureBox"
    ''' <summary>
    ''' Adds a line through AddPoItem, leaving the row layout to that routine.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        AddPoItem()
    End Sub
#End Region
#End Region

End Class

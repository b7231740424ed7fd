' Prints or designs the receiving-document report and runs the grid and header lookups that fill
' in discounts, storage locations and purchase orders. The database provider comes from
' myModule.myDatabasetype: 0 is OleDb, 1 is SQL Server and 2 is MySQL. Each database method
' creates new objects in the shared form fields myConn and myCmd, opens the connection, and closes
' it before returning. Each lookup dialog is modal and returns its choice through the shared
' module fields myFormParameterStrA to StrD. An empty StrA after the dialog closes means nothing
' was chosen.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Controls
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An mChkprintdata of "P" previews the report and logs action "P". Any other value opens the
    ''' report designer and logs action "S".
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Select Case myModule.myDatabasetype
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
        Dim myDS As DataSet
        Dim myPath As String
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim mySQL As String = ""
        Dim myTr0 As OleDbTransaction
        Dim myTr1 As SqlTransaction
        Dim myTr2 As MySqlTransaction
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' The connection is closed before its string is replaced, because ADO.NET does not
                ' allow ConnectionString to change while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Ordering by Item keeps the report lines in the same order as the document's item
            ' numbers.
            mySQL = "Select * From View_recv Where Docno=@Docno Order By Item"
            Select Case myModule.myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
            End Select
            ' The query has only one parameter, so the named parameter also works for OleDb, which
            ' binds parameters by position.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            myDS = New DataSet
            myAdapter.Fill(myDS, "View_recv")
            ' The empty-result check applies only to printing. Design mode continues with no rows,
            ' so the layout can still be edited.
            If mChkprintdata = "P" Then
                If myDS.Tables("View_recv").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            myPath = myReportPath & "\" & "Rep_recv.mrt"
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myPath)
            ' The template is compiled before the named variables are assigned, because the
            ' assignments below set values on the compiled report.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Companyaddr1") = myCompanyAddr1
            myReport("Companyaddr2") = myCompanyAddr2
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            ' The grand total is passed twice, spelled out in Thai and in English with the main
            ' and sub currency names.
            myReport("Thaibaht") = ThaiBaht(TxtTotalall.Value)
            myReport("Engbaht") = EngBaht(Me.TxtTotalall.Value, myMaincurrency, mySubcurrency)
            myReport.RegData(myDS)
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If
            ' The log entry is written inside a ReadCommitted transaction on the same connection
            ' that loaded the data.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        Call SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        Call SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        Call SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        Call SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        Call SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        Call SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select
            ' Finally closes the connection again; closing an ADO.NET connection that is already
            ' closed does nothing.
            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The first character of the buy-type text is read as a number. For example, "2 ..." selects
    ''' status index 1, and any other digit selects index 0. An empty text or a non-digit first
    ''' character makes CDbl throw.
    ''' </summary>
    Private Sub ComboBuytype_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If CDbl(Mid(ComboBuytype.Text, 1, 1)) = 2 Then
            ComboBuystatus.SelectedIndex = 1
        Else
            ComboBuystatus.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Opens the discount calculator with the focused row's Sumcost and Reduceitempercent already
    ''' filled in.
    ''' </summary>
    Private Sub RpReduceitem_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpReduceitem.ButtonClick
        Dim myFrm As New Frm_seekcalreduce
        myFrm.Location = New Point(129, 101)
        myFrm.TxtCost.Value = GridView.GetFocusedRowCellValue("Sumcost")
        myFrm.TxtReducepercent.Value = GridView.GetFocusedRowCellValue("Reduceitempercent")
        myFrm.ShowDialog(Me)
        ' A non-empty StrA means the dialog returned a result. StrB holds the new percent and StrA
        ' holds the discount amount for the focused row.
        If myFormParameterStrA.Length > 0 Then
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), myFormParameterStrB)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), myFormParameterStrA)
        End If
    End Sub
    Private Sub RpLocationmain_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpLocationmain.ButtonClick
        Dim myFrm As New Frm_seekstlocation
        ' The dialog receives the item's code, description, count, Stcut and SNtype values, plus
        ' this form's name so it can tell which form called it.
        myFrm.TxtStcode.Text = GridView.GetFocusedRowCellValue("Stcode")
        myFrm.TxtStdes.Text = GridView.GetFocusedRowCellValue("Stdes")
        myFrm.TxtStcount.Text = GridView.GetFocusedRowCellValue("Stcount")
        myFrm.mStcut = GridView.GetFocusedRowCellValue("Stcut")
        myFrm.mSNtype = GridView.GetFocusedRowCellValue("SNtype")
        myFrm.TxtChkForm.Text = Me.Name
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        ' StrA to StrD hold the chosen location code, layer, box and channel, in that order.
        If myModule.myFormParameterStrA.Length > 0 Then
            ShowLocationcode(myModule.myFormParameterStrA, myModule.myFormParameterStrB, myModule.myFormParameterStrC, myModule.myFormParameterStrD)
        End If
    End Sub
    ''' <summary>
    ''' Looks up the Stcodelocation row that matches all four keys and copies its values into the
    ''' focused grid row. If no row matches, empty strings are written, which clears those four
    ''' cells. mChkLoop stays False while the lookup runs and is set back to True in Finally.
    ''' </summary>
    Private Sub ShowLocationcode(ByVal SeekCode As String, ByVal Seeklayer As String, ByVal Seekbox As String, ByVal Seekchannel As String)
        Dim myDs As DataSet
        Dim myLocationcode As String = ""
        Dim myLayer As String = ""
        Dim myBox As String = ""
        Dim myChannel As String = ""
        Dim mySql As String = ""
        Dim myDR As OleDbDataReader
        Dim mySqlServerDR As SqlDataReader
        Dim mySqlDR1 As MySqlDataReader
        ' An empty code returns at once, leaving the grid and mChkLoop unchanged.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        mChkLoop = False
        Select Case myModule.myDatabasetype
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
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Stcodelocation Where Locationcode=@Locationcode" & " And Stlayer=@Stlayer And Stbox=@Stbox And "
            mySql = mySql & " Stchannel=@Stchannel"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Locationcode", SeekCode)
                .Parameters.AddWithValue("@Stlayer", Seeklayer)
                .Parameters.AddWithValue("@Stbox", Seekbox)
                .Parameters.AddWithValue("@Stchannel", Seekchannel)
                mySqldr = .ExecuteReader()
            End With
            ' Only one Read is done, so only the first matching row is used. HasRows then shows
            ' whether any row matched at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                myLocationcode = mySqldr.Item("Locationcode")
                myLayer = mySqldr.Item("Stlayer")
                myBox = mySqldr.Item("Stbox")
                myChannel = mySqldr.Item("Stchannel")
            End If
            mySqldr.Close()
            GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), myLocationcode)
            GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), myLayer)
            GridView.SetFocusedRowCellValue(GridView.Columns("Box"), myBox)
            GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), myChannel)
            myConn.Close()
            ' KeyPreview is switched off only after a successful lookup.
            Me.KeyPreview = False
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers Item as 1 to RowCount in the order the rows are displayed, by moving the focus
    ''' through each row. For example, three rows become "1", "2" and "3", stored as strings. Focus
    ''' is returned to the first row afterwards.
    ''' </summary>
    Private Sub BtnSortItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSortItem.Click
        Dim i As Integer
        GridViewRecvpay.MoveFirst()
        For i = 1 To GridViewRecvpay.RowCount
            GridViewRecvpay.SetFocusedRowCellValue(GridViewRecvpay.Columns("Item"), CStr(i))
            GridViewRecvpay.MoveNext()
        Next
        GridViewRecvpay.MoveFirst()
    End Sub

    ''' <summary>
    ''' The purchase order number picked in the dialog is passed to ShowPO.
    ''' </summary>
    Private Sub BtnPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPO.Click
        Dim myFrm As New Frm_seekpo
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        If myModule.myFormParameterStrA.Length > 0 Then
            ShowPO(myModule.myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' A typed PO number goes through the same ShowPO path as one picked in the dialog, but only
    ''' when the field is not empty.
    ''' </summary>
    Private Sub TxtPodoc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPodoc.Leave
        If TxtPodoc.Text.Length > 0 Then
            ShowPO(TxtPodoc.Text)
        End If
    End Sub
End Class

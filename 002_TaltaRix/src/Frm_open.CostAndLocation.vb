' Fills in the cost and storage-location cells of the focused row in the form's grid, using
' whichever database provider myDatabasetype selects. CalculateCost and ShowLocationcode each put
' a new connection and command into the shared myConn and myCmd fields. They build SQL through
' AddSqlParameter so the placeholders suit that provider, read through the shared mySqldr, and
' write results back with SetFocusedRowCellValue. Each of them, and each of the two button
' handlers that open lookup dialogs, holds mChkLoop at False while it works and sets it back to
' True at the end. The location handler reads the four shared myFormParameterStr values after its
' modal dialog closes and passes them to ShowLocationcode.
Imports System.Data.OleDb
Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a named parameter to myCmd and returns the placeholder text to splice into the SQL at
    ''' that point.
    ''' </summary>
    Private Function AddSqlParameter(ByVal ParamName As String, ByVal ParamValue As Object) As String
        ' Nothing is turned into an empty string, so AddWithValue never receives a null value.
        If ParamValue Is Nothing Then ParamValue = ""
        myCmd.Parameters.AddWithValue("@" & ParamName, ParamValue)
        ' OleDb binds parameters by position, not by name, so it gets "?". Callers must add
        ' parameters in the same order as their placeholders appear, and must clear
        ' myCmd.Parameters before building a new statement.
        If myDatabasetype = 0 Then Return "?"
        Return "@" & ParamName
    End Function

    ''' <summary>
    ''' Recomputes the converted quantity, unit cost, cost total and price total of the focused row,
    ''' then refreshes the form's total cost from the grid summary.
    ''' </summary>
    Private Sub CalculateCost()
        mChkLoop = False
        ' For any value other than 0, 1 or 2, the previous connection and command objects are
        ' reused.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mySQL As String = ""
        Dim myqty As Decimal
        Dim myCostType As String
        Dim myCosts As Decimal
        Dim myCutquan As Decimal
        Dim myCuttype As String
        Dim myPrice As Decimal
        Dim myPricesum As Decimal
        Dim myStcode As String
        Dim myCuts As Decimal
        Dim myStitem As Integer
        Dim myCostmoneysum As Decimal
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            myqty = GridView.GetFocusedRowCellValue("Quan")
            myCuts = GridView.GetFocusedRowCellValue("Stcut")
            '算換算量
            myCutquan = myqty * myCuts
            ' Example: Quan 3 and Stcut 12 give a Cutquan of 36.
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), myCutquan)
            ' A zero or negative quantity skips both lookups and leaves the unit cost at 0.
            If myqty > 0 Then
                myStcode = GridView.GetFocusedRowCellValue("Stcode")
                myStitem = GridView.GetFocusedRowCellValue("Stitem")
                myCostType = GridView.GetFocusedRowCellValue("Costtype")
                myCuttype = GridView.GetFocusedRowCellValue("Cuttype")

                If myCostType = "1" Then
                    '1=最終進價  2=最近  3=手動輸入
                    myCmd.Parameters.Clear()
                    mySQL = "Select  *  From View_stcount  Where Stcode=" & AddSqlParameter("Stcode", myStcode)
                    ' Stitem is an Integer, so it is appended as a literal number; only Stcode
                    ' goes through a parameter.
                    mySQL &= " And Stitem=" & myStitem   '批號金額
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    ' If no row matches, HasRows is False and myCosts keeps its Decimal default of
                    ' 0.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' A DBNull Stdcost makes the multiplication throw, which the inner Catch
                        ' turns into a cost of 0 instead of aborting the whole calculation.
                        Try
                            myCosts = myCuts * mySqldr.Item("Stdcost")
                        Catch
                            myCosts = 0
                        End Try
                    End If
                    mySqldr.Close()

                End If
                If myCostType = "2" Then
                    '單筆平均成本
                    myCmd.Parameters.Clear()
                    ' Example: receipts summing to Amount 1000 over Addquan 400 give 2.5 per unit,
                    ' which Stcut 12 turns into a cost of 30.
                    mySQL = "Select (Sum(Amount)/Sum(Addquan) ) as Costs  From View_recv Where Stcode=" & AddSqlParameter("Stcode", myStcode)
                    mySQL &= " And Days Between " & SeekDate(myDatebegin)
                    mySQL &= " And " & SeekDate(Now)
                    mySQL &= " And Buystatus<>'3' " '沒驗收總額為零
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    ' An aggregate with no GROUP BY always returns one row, so an empty receipt
                    ' range shows up as a null Costs, and the inner Catch maps that to 0.
                    If mySqldr.HasRows = True Then
                        Try
                            myCosts = myCuts * mySqldr.Item("Costs")
                        Catch
                            myCosts = 0
                        End Try
                    End If
                    mySqldr.Close()
                End If
                If myCostType = "3" Then
                    '自填
                    myCosts = 0
                End If
            Else
                myCosts = 0
            End If
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), myCosts)
            ' Example: a unit cost of 30 and Quan 3 give a Sumcost of 90.
            myCostmoneysum = myCosts * myqty
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), myCostmoneysum)

            '售價求總
            myPrice = GridView.GetFocusedRowCellValue("Price")
            myPricesum = myPrice * myqty
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), myPricesum)
            '金額總計 
            GridView.UpdateTotalSummary()
            ' The summary must be recalculated first; otherwise SummaryValue still holds the total
            ' from before this row changed.
            TxtTotalcost.Value = CDec(Sumcost.SummaryItem.SummaryValue)
        Catch ex As Exception
            ' Any failure, such as a grid cell that cannot convert to Decimal or a query error,
            ' ends here with a message, and the row keeps whatever values were already written.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on success and on error alike, so the connection is released and mChkLoop is
            ' restored either way.
            myConn.Close()
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' Opens the location picker as a modal dialog, seeded with the focused row's stock code,
    ''' description, count, Stcut and SNtype. Afterwards it applies the chosen location.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit5_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit5.ButtonClick
        mChkLoop = False
        Dim aForm As New Frm_seekstlocation
        aForm.TxtStcode.Text = GridView.GetFocusedRowCellValue("Stcode")
        aForm.TxtStdes.Text = GridView.GetFocusedRowCellValue("Stdes")
        aForm.TxtStcount.Text = GridView.GetFocusedRowCellValue("Stcount")
        aForm.mStcut = GridView.GetFocusedRowCellValue("Stcut")
        aForm.mSNtype = GridView.GetFocusedRowCellValue("SNtype")
        aForm.Location = New Point(129, 101)
        aForm.ShowDialog(Me)
        ' An empty first value means no location was picked, and the row is left unchanged.
        If myFormParameterStrA.Length > 0 Then
            ShowLocationcode(myFormParameterStrA, myFormParameterStrB, myFormParameterStrC, myFormParameterStrD)
        End If
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Looks up the picked location for the focused row's stock code and copies it into the row's
    ''' location columns. For serial-tracked stock, it also takes the first active serial number
    ''' found at that exact layer, box and channel.
    ''' </summary>
    Private Sub ShowLocationcode(ByVal SeekCode As String, ByVal Seeklayer As String, ByVal Seekbox As String, ByVal Seekchannel As String)
        ' An empty code returns before mChkLoop is touched or a connection is opened.
        If SeekCode.Length = 0 Then Exit Sub
        mChkLoop = False
        Dim mySQL As String
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim myScode As String
        mySQL = ""
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            myScode = GridView.GetFocusedRowCellValue("Stcode")
            myCmd.Parameters.Clear()
            ' The placeholders are added in the same order they appear in the text, which the
            ' positional "?" binding of OleDb requires.
            mySQL = "Select * From View_stlocation  Where Stcode =" & AddSqlParameter("Stcode", myScode) & " "
            mySQL &= "And Locationcode =" & AddSqlParameter("Locationcode", SeekCode) & " And Stlayer=" & AddSqlParameter("Stlayer", Seeklayer) & " And Stbox=" & AddSqlParameter("Stbox", Seekbox) & " And "
            mySQL &= "Stchannel=" & AddSqlParameter("Stchannel", Seekchannel)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("StLayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("StBox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("StChannel"))
                ' SN is cleared first, so a serial from an earlier pick never stays on a new
                ' location.
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                If mySqldr.Item("SNtype") = "Y" Then
                    myCmd.Parameters.Clear()
                    mySQL = "Select  *  From View_stsn  WHERE  "
                    ' These parameter values are read from the first reader, so they must be built
                    ' before that reader is closed below.
                    mySQL += " Stcode=" & AddSqlParameter("Stcode", mySqldr.Item("Stcode")) & " "
                    mySQL += " And Locationcode=" & AddSqlParameter("Locationcode", mySqldr.Item("Locationcode")) & "  And SNlayer=" & AddSqlParameter("SNlayer", Seeklayer)
                    mySQL += " And SNbox=" & AddSqlParameter("SNbox", Seekbox) & " And SNChannel=" & AddSqlParameter("SNChannel", Seekchannel)
                    mySQL += " And SNStatus='" & "Y" & "'"
                    ' Only the first row is read, so the result is the lowest active SN at that
                    ' slot.
                    mySQL += " Order by SN"
                    ' The first reader is closed before a second one is opened on the same
                    ' connection, since one connection cannot serve two open readers here.
                    mySqldr.Close()
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                    Else
                        ' Serial-tracked stock with no active serial at the slot is treated as not
                        ' found, and the whole location is cleared.
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                    End If
                End If
            Else
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            End If

            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The Catch closes the connection itself, because the Finally only restores mChkLoop.
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' Opens the serial-number picker for the focused row's stock code and description, then passes
    ''' any non-empty choice to ShowStSN.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit3_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit3.ButtonClick
        mChkLoop = False
        Dim aForm As New Frm_seekstSN
        aForm.TxtStcode.Text = GridView.GetFocusedRowCellValue("Stcode")
        aForm.TxtStdes.Text = GridView.GetFocusedRowCellValue("Stdes")
        aForm.Location = New Point(129, 101)
        aForm.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then ShowStSN(myFormParameterStrA)
        mChkLoop = True
    End Sub
End Class

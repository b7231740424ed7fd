' Fills the focused row of a DevExpress grid with stock details and cost, and keeps a total-cost
' box in step with the grid. A button on the stock-count cell opens a lookup dialog and applies
' the item number it returns. ShowStcode finds an item by code, location, layer, box and channel,
' writes its fields into the row, then calls CalculateCost and CalTax in that order. CalculateCost
' sets Cost and Sumcost, which CalTax then totals. The methods share form-level connection,
' command and reader fields, which are rebuilt for the configured database type on each call, and
' a mChkLoop flag that is cleared during the work and set again in Finally.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid

Partial Public Class Frm_came
    Inherits System.Windows.Forms.Form

    Private Sub RpStcount_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpStcount.ButtonClick
        ' The dialog is opened prefilled with the focused row's code and description, so it starts
        ' on the current item.
        Dim frm As New Frm_seekstcount
        frm.TxtStcode.Text = GridView.GetFocusedRowCellValue("Stcode")
        frm.TxtStdes.Text = GridView.GetFocusedRowCellValue("Stdes")
        frm.Location = New System.Drawing.Point(129, 101)
        ' The dialog is modal, so this call waits until it closes; a form shown with ShowDialog is
        ' not disposed on close, which is why Dispose follows.
        frm.ShowDialog(Me)
        frm.Dispose()

        ' The value is read only after the dialog closes; an empty string leaves the row as it
        ' was.
        If myFormParameterStrA.Length > 0 Then
            ShowStcount(myFormParameterStrA)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), myFormParameterStrA)
        End If
    End Sub

    Private Sub ShowStcode(ByVal SeekCode As String, ByVal mLocationCode As String, ByVal mSN As String, ByVal mLayer As String, ByVal mBox As String, ByVal mChannel As String)

        ' An empty code does nothing, so no query runs and the cost is not recalculated.
        If SeekCode.Length = 0 Then

        Else
            Dim mSql As String, mStcode As String

            mChkLoop = False

            '================== ประกาศตัวแปร ============================

            '---------------- เปิด Connection -------------------
            Select Case myDatabasetype
                Case DatabaseType.Access
                    ' Each branch creates a fresh connection and command for the same provider
                    ' family, so the parameter types added below match the database in use.
                    myConn = New OleDbConnection
                    myCmd = New OleDbCommand
                Case DatabaseType.SqlServer
                    myConn = New SqlConnection
                    myCmd = New SqlCommand
                Case DatabaseType.MySql
                    myConn = New MySqlConnection
                    myCmd = New MySqlCommand
            End Select

            mSql = ""
            mStcode = "A"
            Try
                With myConn
                    'สั่งเปิด Connection
                    If .State = ConnectionState.Open Then
                        ' An ADO.NET connection string cannot be changed while the connection is
                        ' open, so any open connection is closed first.
                        .Close()
                    End If
                    .ConnectionString = myStrConn
                    .Open()
                End With

                mSql = "Select * From View_stlocationcount Where Stcode=@Stcode And Locationcode=@Locationcode And "
                mSql = mSql & "StLayer=@StLayer And StBox = @StBox And StChannel=@StChannel"

                With myCmd
                    'สั่ง insert จะใช้กับ Update ,Delete ด้วยก็ได้
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stcode", SeekCode)
                    ' If(x, "") sends an empty string in place of Nothing, so a missing location,
                    ' layer, box or channel matches only empty values rather than failing.
                    .Parameters.AddWithValue("@Locationcode", If(mLocationCode, ""))
                    .Parameters.AddWithValue("@StLayer", If(mLayer, ""))
                    .Parameters.AddWithValue("@StBox", If(mBox, ""))
                    .Parameters.AddWithValue("@StChannel", If(mChannel, ""))

                    'สั่ง SQL
                    mySqldr = .ExecuteReader
                End With

                'เรียกใช้ข้อมูลชุดแรก
                mySqldr.Read()
                ' Read is called before HasRows, and only the first matching row is used. When
                ' nothing matches, the row keeps its old values, but the cost is still
                ' recalculated below.
                If mySqldr.HasRows = True Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), mySqldr.Item("Stcode"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), mySqldr.Item("Stdes"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
                    ' The Stcount column takes the view's Usecount field, not a field of the same
                    ' name.
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("StLayer"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("StBox"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("StChannel"))

                    GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), mySqldr.Item("Costtype"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), mySqldr.Item("SNtype"))

                    ' Quantity is reset to 1, so Cutquan starts equal to one unit's Stcut, as set
                    ' on the next lines.
                    GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)

                    GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), CDec(mySqldr.Item("Stcut")))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), mySqldr.Item("Sttype"))

                    GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mLocationCode)
                    ' mSN is not part of the query; it is only copied into the row.
                    GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mSN)
                Else

                End If
                ' The reader and connection are closed first because CalculateCost replaces myConn,
                ' myCmd and mySqldr with its own objects.
                mySqldr.Close()
                myConn.Close()

                'คำนวณต้นทุน
                CalculateCost()
                CalTax()

                ' CalculateCost leaves open the new connection it assigned to myConn, so this call
                ' closes that connection.
                myConn.Close()
            Catch ex As Exception
                MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
            Finally
                mChkLoop = True
            End Try
        End If

    End Sub

    Private Sub CalculateCost()
        ' The flag stays False while cells are written and is set back in Finally, even when an
        ' error is shown.
        mChkLoop = False
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select


        Dim mSql As String = ""
        Dim mCost As Decimal, mCostType As String, mQty As Decimal, mQty2 As Decimal, mCutType As String, mSumCost As Decimal
        Dim mStcode As String, mStitem As Integer, mStcut As Decimal

        Try
            With myConn
                'สั่งเปิด Connection
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mQty = CDec(GridView.GetFocusedRowCellValue("Quan"))
            mStcut = CDec(GridView.GetFocusedRowCellValue("Stcut"))
            ' For example, Quan 3 and Stcut 0.5 give Cutquan 1.5. A null Quan or Stcut makes CDec
            ' throw, and the catch below shows the message.
            mQty2 = mQty * mStcut

            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mQty2)

            ' A quantity of zero or less skips every lookup and forces both Cost and Sumcost to 0.
            If mQty > 0 Then

                mStcode = CStr(GridView.GetFocusedRowCellValue("Stcode"))
                ' Stitem is converted to an integer before it is joined into the SQL text, so only
                ' a number reaches the statement; an empty cell throws and is reported.
                mStitem = CInt(GridView.GetFocusedRowCellValue("Stitem"))
                mCostType = CStr(GridView.GetFocusedRowCellValue("Costtype"))
                mCutType = CStr(GridView.GetFocusedRowCellValue("Cuttype"))

                ' Cost type 1 uses the item's standard cost, scaled by Stcut. For example, Stcut
                ' 0.5 and Stdcost 40 give a unit cost of 20.
                If mCostType = "1" Then
                    mSql = "Select  *  From View_stcount  Where Stcode=@Stcode"
                    mSql = mSql & " And Stitem=" & mStitem

                    With myCmd
                        'สั่ง insert จะใช้กับ Update ,Delete ด้วยก็ได้
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", If(mStcode, ""))

                        'สั่ง SQL
                        mySqldr = .ExecuteReader
                    End With

                    'เรียกใช้ข้อมูลชุดแรก
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Try
                            mCost = (mStcut * CDec(mySqldr.Item("Stdcost")))
                        Catch
                            ' A null or non-numeric Stdcost falls back to a cost of 0 instead of
                            ' aborting the calculation.
                            mCost = 0
                        End Try

                    End If
                    mySqldr.Close()
                End If

                If mCostType = "2" Then
                    ' Cost type 2 uses the weighted average receipt cost from myDatebegin up to
                    ' now. For example, receipts totalling 300 for 10 units give 30, which is then
                    ' multiplied by Stcut.
                    mSql = "Select (Sum(Amount)/Sum(Addquan) ) as Costs  From View_recv Where Stcode=@Stcode"
                    mSql = mSql & " And Days Between " & SeekDate(myDatebegin) & " And " & SeekDate(Date.Now)
                    mSql = mSql & " And Buystatus<>'3' " ' กันยกเลิก

                    With myCmd
                        'สั่ง insert จะใช้กับ Update ,Delete ด้วยก็ได้
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", If(mStcode, ""))

                        'สั่ง SQL
                        mySqldr = .ExecuteReader
                    End With

                    'เรียกใช้ข้อมูลชุดแรก
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Try
                            mCost = (mStcut * CDec(mySqldr.Item("Costs")))
                        Catch
                            ' When no receipts fall in the range, the sums are null, CDec fails,
                            ' and the cost becomes 0.
                            mCost = 0
                        End Try

                    End If
                    mySqldr.Close()

                End If

                If mCostType = "3" Then
                    ' Cost type 3 means no cost. Any other type also ends at 0, because a Decimal
                    ' starts at 0.
                    mCost = 0
                End If

            Else
                mCost = 0
            End If

            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), mCost)

            'Sum Cost
            mSumCost = mCost * mQty
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), mSumCost)

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
        End Try


    End Sub

    Private Sub CalTax()
        Try
            ' The footer summaries are recalculated first so that the Sumcost total includes the
            ' value just written to the focused row.
            GridView.UpdateTotalSummary()

            Dim mTotalcost As Decimal

            mTotalcost = CDec(Sumcost.SummaryItem.SummaryValue)
            ' The text box gets the grid's Sumcost total; a null summary makes CDec throw, which
            ' is reported by the catch.
            TxtTotalcost.Value = CDec(Sumcost.SummaryItem.SummaryValue)

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

End Class

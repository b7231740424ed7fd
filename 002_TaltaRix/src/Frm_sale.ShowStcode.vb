' Looks up a stock code entered on the sale form, writes its description, unit, cut and price data
' into the focused row of GridView, and then reruns the cost, reduction and tax calculations.
' ShowStcode picks the data provider from myModule.myDatabasetype and opens myConn. It builds each
' query through AddSqlParam, which attaches every value to myCmd as a parameter in the same order
' the value is concatenated into the SQL text. Items without a serial number are read from a
' single location row; items with a serial number are matched in the serial view and then take
' their unit and price from item 1 of the count view.
Imports System.Data.SqlClient

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the focused grid row from the database and keeps mChkLoop False while the row is being
    ''' written, so other code checking that flag can tell the row is mid-update.
    ''' </summary>
    Private Sub ShowStcode(ByVal SeekCode As String, ByVal mLocationCode As String, ByVal mSN As String, ByVal mLayer As String, ByVal mBox As String, ByVal mChannel As String)

        ' An empty code returns before mChkLoop or the grid is touched.
        If SeekCode.Length = 0 Then
            Return
        End If

        mChkLoop = False
        ' A freshly created command starts with no parameters, so the first AddSqlParam call below
        ' is named @p0. A value outside 0 to 2 leaves myConn and myCmd as they were from an
        ' earlier call.
        Select Case myModule.myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySQL As String = ""
        Dim mPriceA, mPriceB, mPriceC, mPriceD, mPriceE As Decimal
        Dim mPriceQ As String
        Dim mPriceQ1 As String
        Dim mPriceA1, mPriceB1, mPriceC1, mPriceD1, mPriceE1 As Decimal

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                ' The connection string is reassigned from myStrConn on every call before opening.
                .ConnectionString = myStrConn
                .Open()
            End With

            ' An empty serial number selects the location lookup, which matches on code, location
            ' and the layer, box and channel slot.
            If mSN = "" Then
                ' The five AddSqlParam calls run left to right, giving @p0 to @p4, or five
                ' positional markers on OleDb, in the same order as the conditions.
                mySQL = "Select * From View_stlocationcount Where Stcode=" & AddSqlParam(SeekCode) & " And Locationcode=" & AddSqlParam(mLocationCode) & " And "
                mySQL = mySQL & "StLayer=" & AddSqlParam(mLayer) & " And StBox = " & AddSqlParam(mBox) & " And StChannel=" & AddSqlParam(mChannel)

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                ' Read is called before HasRows is tested, so only the first matching row is used,
                ' and nothing is written when no row matches.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mPriceA = mySqldr.Item("PriceA")
                    mPriceB = mySqldr.Item("PriceB")
                    mPriceC = mySqldr.Item("PriceC")
                    mPriceD = mySqldr.Item("PriceD")
                    mPriceE = mySqldr.Item("PriceE")

                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), mySqldr.Item("Stcode"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), mySqldr.Item("Stdes"))

                    GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("StLayer"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("StBox"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("StChannel"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), mySqldr.Item("Costtype"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), mySqldr.Item("SNtype"))
                    ' Quantity always starts at 1, and Cutquan copies Stcut converted to Decimal.
                    GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), CDec(mySqldr.Item("Stcut")))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), mySqldr.Item("Sttype"))

                    ' The price tier comes from the first character of the combo text. For
                    ' example, "C..." selects PriceC, while an empty text or any letter other than
                    ' B to E falls back to PriceA.
                    mPriceQ = Mid(ComboArpricetype.Text, 1, 1)


                    If mPriceQ = "B" Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceB)


                    ElseIf mPriceQ = "C" Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceC)

                    ElseIf mPriceQ = "D" Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceD)

                    ElseIf mPriceQ = "E" Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceE)

                    Else
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceA)

                    End If


                    ' The location and serial arguments are stored in the row so that later steps
                    ' know where the item was taken from.
                    GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mLocationCode)
                    GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mSN)

                End If
                mySqldr.Close()
            Else
                ' The serial lookup accepts only rows whose SNstatus and SNtype are both 'Y'. Its
                ' three values become @p0 to @p2.
                mySQL = "Select  *  From View_stsn  WHERE  Stcode=" & AddSqlParam(SeekCode) & " "
                mySQL = mySQL & " And  Locationmain=" & AddSqlParam(mLocationCode) & " "
                mySQL = mySQL & " And  SNstatus='Y' "
                mySQL = mySQL & " And  SNtype='Y' "
                mySQL = mySQL & " And  SN=" & AddSqlParam(mSN) & " "
                mySQL = mySQL & " Order by SN "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), mySqldr.Item("Stcode"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), mySqldr.Item("Stdes"))


                    ' For serial items, the layer, box and channel come from the arguments rather
                    ' than from the view.
                    GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mLayer)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mBox)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mChannel)

                    GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), mySqldr.Item("Costtype"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), mySqldr.Item("SNtype"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), mySqldr.Item("Sttype"))


                    GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mLocationCode)
                    GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mSN)
                    mySqldr.Close()
                    '--------------------------------------------------------------------------
                    '-- ค่าหน่วยนับ , ค่าตัดสต๊อกอัตโนมัติ ของรายการที่ 1  ที่เป็นสินค้าหลัก
                    myCmd.Parameters.Clear()
                    ' The parameter list was cleared just above, so this single value is named @p0
                    ' again instead of @p3. This query runs only when a serial row was found.
                    mySQL = "Select * From View_stcount Where Stcode=" & AddSqlParam(SeekCode) & " And Stitem=1 "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), CDec(mySqldr.Item("Stcut")))

                        mPriceA1 = mySqldr.Item("PriceA")
                        mPriceB1 = mySqldr.Item("PriceB")
                        mPriceC1 = mySqldr.Item("PriceC")
                        mPriceD1 = mySqldr.Item("PriceD")
                        mPriceE1 = mySqldr.Item("PriceE")


                        ' The same first-letter tier rule applies here, using the prices of stock
                        ' item 1.
                        mPriceQ1 = Mid(ComboArpricetype.Text, 1, 1)

                        If mPriceQ1 = "B" Then
                            GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceB1)


                        ElseIf mPriceQ1 = "C" Then
                            GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceC1)

                        ElseIf mPriceQ1 = "D" Then
                            GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceD1)

                        ElseIf mPriceQ1 = "E" Then
                            GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceE1)

                        Else
                            GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceA1)

                        End If

                    End If
                    mySqldr.Close()
                End If
                mySqldr.Close()
            End If
            ' The connection is closed before the cost, reduction and tax routines run on the row
            ' just filled.
            myConn.Close()
            CalculateCost()
            CalcalateReduce()
            CalTax()
            myConn.Close()

        Catch ex As Exception

            ' Any failure in opening, querying or writing the cells is reported with mErrorMsg
            ' followed by the exception text, and the row keeps whatever values were set before
            ' the failure.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            myConn.Close()

        Finally
            ' Reached after both success and error, so the flag returns to True whenever the
            ' lookup started.
            mChkLoop = True
        End Try

    End Sub

    Private Function AddSqlParam(ByVal mValue As String) As String
        Dim mParam As Object = myCmd.CreateParameter()
        mParam.ParameterName = "@p" & myCmd.Parameters.Count
        mParam.Value = mValue
        myCmd.Parameters.Add(mParam)
        ' OleDb binds parameters by position, so it receives "?" and depends only on the order in
        ' which parameters were added.
        If myModule.myDatabasetype = 0 Then
            Return "?"
        End If
        Return mParam.ParameterName
    End Function

End Class

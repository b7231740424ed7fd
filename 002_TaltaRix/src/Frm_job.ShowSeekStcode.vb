' Fills the focused row of the job grid from a stock code lookup and keeps that row's derived
' quantities and prices in step as its cells are edited. ShowSeekStcode opens a connection of the
' kind chosen by myModule.myDatabasetype and reads the stock row from View_stlocationcount. It
' copies that row into the grid, picks a price tier from ComboArpricetype and, for serial-tracked
' items, takes an active serial from View_stsn. GridView_CellValueChanged sends each edited column
' either to that lookup or to the recalculation routines. The shared flag mChkLoop is False while
' the lookup writes cells, so those writes are ignored by the change handler.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the typed stock code and writes it, or blanks, into the focused grid row, then reruns
    ''' the duplicate check and the totals.
    ''' </summary>
    Private Sub ShowSeekStcode(ByVal SeekCode As String)

        Dim mstrsql As String
        Dim mydata1 As OleDbDataReader
        Dim mydata As SqlClient.SqlDataReader
        Dim mydata2 As MySqlDataReader
        Dim mPriceActive As String
        Dim mPriceA, mPriceB, mPriceC, mPriceD, mPriceE As Decimal

        ' An empty code returns before any connection or command object is replaced.
        If SeekCode.Length = 0 Then Exit Sub
        ' 0 selects OleDb, 1 SQL Server and 2 MySQL; any other value keeps whatever connection and
        ' command objects myModule already holds.
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New OleDbConnection
                myModule.myCmd = New OleDbCommand
            Case 1
                myModule.myConn = New SqlClient.SqlConnection
                myModule.myCmd = New SqlClient.SqlCommand
            Case 2
                myModule.myConn = New MySqlConnection
                myModule.myCmd = New MySqlCommand
        End Select
        Try
            If SeekCode.Length = 0 Then Exit Sub

            ' While this is False, GridView_CellValueChanged ignores the many
            ' SetFocusedRowCellValue calls below, so they cannot start a second lookup or
            ' recalculation.
            mChkLoop = False
            With myModule.myConn
                ' An ADO.NET connection string cannot be changed while the connection is open, so
                ' a reused open connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With

            'StockCount
            mstrsql = "Select * From View_stlocationcount Where Stcode=@Stcode"
            mstrsql &= " And  Stitem=1"
            With myModule.myCmd
                .CommandType = CommandType.Text
                .CommandText = mstrsql
                .Connection = myModule.myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", SeekCode)
                myModule.mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. When nothing matches, HasRows is False and the
            ' else branch clears the row.
            myModule.mySqldr.Read()
            If myModule.mySqldr.HasRows = True Then

                'price
                mPriceA = CDec(myModule.mySqldr.Item("PriceA"))
                mPriceB = CDec(myModule.mySqldr.Item("PriceB"))
                mPriceC = CDec(myModule.mySqldr.Item("PriceC"))
                mPriceD = CDec(myModule.mySqldr.Item("PriceD"))
                mPriceE = CDec(myModule.mySqldr.Item("PriceE"))

                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), myModule.mySqldr.Item("Stcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), myModule.mySqldr.Item("Stdes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), myModule.mySqldr.Item("Stitem"))
                ' The grid's Stcount column is fed from the view's Usecount field.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), myModule.mySqldr.Item("Usecount"))

                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), myModule.mySqldr.Item("Stcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), myModule.mySqldr.Item("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), myModule.mySqldr.Item("Costtype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), myModule.mySqldr.Item("SNtype"))


                'Quan 
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), CDec(myModule.mySqldr.Item("Stcut")))

                '---------------------------------------------------------------------------------------------
                mPriceActive = Mid(ComboArpricetype.Text, 1, 1)
                If mPriceActive = "B" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceB)
                ElseIf mPriceActive = "C" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceC)
                ElseIf mPriceActive = "D" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceD)
                ElseIf mPriceActive = "E" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceE)
                Else
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mPriceA)
                End If
                '---------------------------------------------------------------------------------------------
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), myModule.mySqldr.Item("Locationmain"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), myModule.mySqldr.Item("Sttype"))


                If myModule.mySqldr.Item("SNtype") = "Y" Then

                    ' The reader is closed before the same connection runs the serial query, since
                    ' these providers allow only one open reader per connection here.
                    myModule.mySqldr.Close()
                    'SerialNumber
                    mstrsql = "Select  *  From View_stsn  WHERE   Stcode=@Stcode "
                    mstrsql &= " And SNStatus='Y'"
                    mstrsql &= " Order by SN"

                    With myModule.myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mstrsql
                        .Connection = myModule.myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", SeekCode)
                        myModule.mySqldr = .ExecuteReader
                    End With
                    ' The first active serial in SN order is taken, and its Locationcode
                    ' overwrites the Locationmain set above. With no active serial, both cells are
                    ' blanked.
                    myModule.mySqldr.Read()
                    If myModule.mySqldr.HasRows = True Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), myModule.mySqldr.Item("SN"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), myModule.mySqldr.Item("Locationcode"))
                    Else
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                    End If
                End If 'serial

            Else
                ' An unknown code resets every item, quantity and money cell, so no values from a
                ' previous code stay in the row.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")

                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")

                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")

                'Quan 
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
                'price
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
            End If
            ' The flag is restored before the follow-up calls, so any cell they change is handled
            ' by GridView_CellValueChanged again.
            mChkLoop = True
            ' The order is duplicate check, row totals, cost, then tax and pay type.
            CheckDup()
            CalTempall()
            CalculateCost()
            CalTaxPaytype()
            myModule.myConn.Close()
        Catch ex As Exception
            ' On any failure the error text is shown after mErrorMsg and the connection is closed.
            ' Finally restores mChkLoop, including after the early Exit Sub inside the Try.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myModule.myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub
    ''' <summary>
    ''' Acts only while mChkLoop is True, so edits made during ShowSeekStcode are skipped.
    ''' </summary>
    Private Sub GridView_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        Dim STR_searchtext As String
        Dim mQuan As Decimal
        Dim mStcut As Decimal
        Dim mCutquan As Decimal
        Dim mReduceitempercent As Decimal
        Dim mReduceitem As Decimal
        Dim mSumcost As Decimal



        If mChkLoop = True Then

            If e.Column.Name = "Stcode" Then
                STR_searchtext = Convert.ToString(e.Value)
                ' A code of "-" is left alone. Otherwise the lookup runs, then totals and tax are
                ' recalculated once more.
                If Trim(STR_searchtext) <> "-" Then
                    ShowSeekStcode(STR_searchtext)
                    CalTempall()
                    CalTaxPaytype()
                End If
            End If

            If e.Column.Name = "Quan" Then
                ' Serial-tracked items are limited to quantity 1. Writing 1.0 back fires this
                ' handler again, and 1 passes the check. Cutquan is not recomputed on this path.
                If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                    If CDec(GridView.GetFocusedRowCellValue("Quan")) > 1 Then
                        MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
                        CalTaxPaytype()
                        Me.KeyPreview = False
                        Exit Sub
                    End If
                Else
                    'mQuan * mStcut
                    mStcut = CDec(GridView.GetFocusedRowCellValue("Stcut"))
                    mQuan = CDec(GridView.GetFocusedRowCellValue("Quan"))
                    mCutquan = mQuan * mStcut
                    GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mCutquan)
                    CalTempall()
                    CalculateCost()
                    CalTaxPaytype()
                End If
            End If

            If e.Column.Name = "Price" Then
                CalTempall()
                CalculateCost()
                CalTaxPaytype()
            End If

            If e.Column.Name = "Reduceitempercent" Then
                mReduceitempercent = CDec(GridView.GetFocusedRowCellValue("Reduceitempercent"))
                mSumcost = CDec(GridView.GetFocusedRowCellValue("Sumcost"))
                ' The percentage is applied to Sumcost, for example 10 on 250 gives 25. Writing
                ' Reduceitem fires the Reduceitem branch, which recalculates once before the calls
                ' below run again.
                mReduceitem = (mSumcost * mReduceitempercent) / 100
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), mReduceitem)
                CalTempall()
                CalculateCost()
                CalTaxPaytype()
            End If


            If e.Column.Name = "Reduceitem" Then
                CalTempall()
                CalculateCost()
                CalTaxPaytype()
            End If


            ' Changing the serial or the location only reruns the duplicate check.
            If e.Column.Name = "SN" Then
                CheckDup()
            End If
            If e.Column.Name = "Locationmain" Then
                CheckDup()
            End If

        End If


    End Sub


End Class

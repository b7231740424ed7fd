' Recalculates the cost and sale figures of the focused row in the job grid, and lets the user
' pick a stock code for that row. CalculateCost reads quantity, cut factor and item reduction from
' the row, writes the cut quantity, and looks up a unit cost in the database according to the
' row's cost type. It then writes Cost, Sumcost, Sumprice and Amount back to the row. The
' connection and command objects are shared fields, built for the provider chosen by
' myDatabasetype. mChkLoop is held False while cells are written here and set back to True
' afterwards.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraCharts

Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form


    Private Sub CalculateCost()
        Dim mCostSt As String
        Dim mCost As Decimal
        Dim mCuttype As String
        Dim mAmount As Decimal

        Dim mPrice As Decimal
        Dim mSumAmount As Decimal

        Dim mQuansale As Decimal
        Dim mCutsale As Decimal
        Dim mCutquan As Decimal

        Dim mSumcost As Decimal
        Dim mReduceitem As Decimal

        Dim mStcode As String
        Dim mStitem As Integer
        Dim mSelectCommand As String

        Try

            ' 0 builds OleDb objects, 1 builds SQL Server objects and 2 builds MySQL objects; any
            ' other value keeps whatever myConn and myCmd already hold.
            Select Case myDatabasetype
                Case 0
                    myConn = New OleDbConnection
                    myCmd = New OleDbCommand

                Case 1
                    myConn = New SqlClient.SqlConnection
                    myCmd = New SqlClient.SqlCommand

                Case 2
                    myConn = New MySqlConnection
                    myCmd = New MySqlCommand

            End Select

            mReduceitem = 0
            mChkLoop = False
            ' Cell values come back as Object and are converted implicitly, so an empty (DBNull)
            ' or non-numeric cell throws and ends in the Catch below with a message box.
            mQuansale = GridView.GetFocusedRowCellValue("Quan")
            mCutsale = GridView.GetFocusedRowCellValue("Stcut")
            mReduceitem = GridView.GetFocusedRowCellValue("Reduceitem")

            '========================================================================คำนวณหา จน.ตัดจ่าย
            mCutquan = mQuansale * mCutsale

            ' The cut quantity is quantity times cut factor, e.g. Quan 4 and Stcut 2.5 give
            ' Cutquan 10.
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mCutquan)


            ' A zero or negative quantity skips every lookup and leaves Cost at 0.
            If mQuansale > 0 Then

                '==================================================== หา  Cost จากรหัสสินค้า

                mStcode = GridView.GetFocusedRowCellValue("Stcode")
                mStitem = GridView.GetFocusedRowCellValue("Stitem")
                mCostSt = GridView.GetFocusedRowCellValue("Costtype")
                mCuttype = GridView.GetFocusedRowCellValue("Cuttype")


                '=============================================================ไม่บวกสต็อค
                If mCostSt = "1" Then
                    ' Cost type "1" reads the standard cost of this code and item; single quotes
                    ' in the code are doubled so they stay inside the SQL literal.
                    mSelectCommand = "Select  *  From View_stcount  Where Stcode='" & Replace(mStcode, "'", "''") & "'"
                    mSelectCommand = mSelectCommand & " And Stitem=" & mStitem
                    ' The connection is closed first because an open connection does not accept a
                    ' new ConnectionString.
                    If myConn.State = ConnectionState.Open Then
                        myConn.Close()
                    End If
                    myConn.ConnectionString = myStrConn
                    myConn.Open()

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSelectCommand
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With

                    ' If no row is found, mCost keeps its initial value of 0.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then

                        Try
                            ' Cost is per sale unit, so it is scaled by the cut factor, e.g. Stcut
                            ' 2.5 and Stdcost 40 give 100; a null Stdcost makes the product fail
                            ' and Cost becomes 0.
                            mCost = mCutsale * mySqldr.Item("Stdcost")
                        Catch
                            mCost = 0
                        End Try

                    End If

                    mySqldr.Close()

                End If

                '=============================================================================================================

                '=======================================================================รับตามรอบวัน
                If mCostSt = "2" Then
                    ' Cost type "2" averages received cost as total amount over total added
                    ' quantity, for receipts from myDatebegin to today, excluding Buystatus '3'.
                    mSelectCommand = "Select (Sum(Amount)/Sum(Addquan) ) as Costs  From View_recv Where Stcode='" & Replace(mStcode, "'", "''") & "'"
                    mSelectCommand = mSelectCommand & " And Days Between " & SeekDate(myDatebegin) & " And " & SeekDate(Date.Now)
                    mSelectCommand = mSelectCommand & " And Buystatus<>'3' "

                    If myConn.State = ConnectionState.Open Then
                        myConn.Close()
                    End If
                    myConn.ConnectionString = myStrConn
                    myConn.Open()

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSelectCommand
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then

                        Try
                            ' A null average, as when no receipt matches, fails here and is turned
                            ' into 0.
                            mCost = mCutsale * mySqldr.Item("Costs")
                        Catch
                            mCost = 0
                        End Try

                    End If

                    mySqldr.Close()

                End If

                '=============================================================================================================

                '======================================================================รับถัวเฉลี่ย
                If mCostSt = "3" Then
                    ' Cost type "3" and any unlisted type both leave Cost at 0.
                    mCost = 0
                End If
                '=============================================================================================================

            Else
                mCost = 0

            End If

            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), mCost)
            '===================================================================    คำนวนค่าต้นทุน  (รวม)
            mSumcost = mCost * mQuansale

            ' Sumcost is the scaled unit cost times quantity, e.g. 100 × 4 = 400.
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), mSumcost)

            '====================================================================  ราคาขาย
            mPrice = GridView.GetFocusedRowCellValue("Price")
            mSumAmount = mPrice * mQuansale

            ' Sumprice is price times quantity, before any reduction.
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), mSumAmount)
            '================================================================= ยอดขาย

            mAmount = (mPrice * mQuansale) - mReduceitem   'ตัดลดหย่อนรายการ
            ' Amount subtracts the row reduction, e.g. Price 50, Quan 4, Reduceitem 20 give 180.
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), mAmount)

        Catch ex As Exception
            ' Closing the connection here releases it if an error came after it was opened.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' mChkLoop returns to True whether or not the calculation failed.
            mChkLoop = True
        End Try

    End Sub

    Private Sub ComboPaytype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboPaytype.SelectedIndexChanged
        ' A change of payment type recomputes tax through CalTaxPaytype.
        CalTaxPaytype()
    End Sub


    Private Sub RpStcode_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpStcode.ButtonClick
        Dim mFrmchoice As New Frm_seekstsale

        '===============================================================================================
        mFrmchoice.Location = New Point(129, 101)
        ' The picker is modal, so ShowStcode runs only after it closes and is disposed.
        mFrmchoice.ShowDialog(Me)
        mFrmchoice.Dispose()
        ShowStcode(myFormParameterStrA, myFormParameterStrB, myFormParameterStrC)

        ' Only a non-empty code is written into the row, with mChkLoop held False around that
        ' write.
        If myFormParameterStrA.Length > 0 Then
            mChkLoop = False
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), myFormParameterStrA)
            mChkLoop = True
        End If

    End Sub
End Class

' Prices the focused row of the grid and saves the form's data. CalculateCost reads the row's
' quantity and cut factor, looks up a unit cost by the row's cost type, and writes Addquan, Cost
' and Sumcost back into that row. Cal then turns the grid's refreshed total summary into the total
' cost box. The save button goes through SaveData, which picks add or edit from the form's mode.
' The shared connection, command and reader fields are rebuilt and reopened for each lookup, and
' mChkLoop is held False while a calculation runs.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Stimulsoft.Report
Partial Public Class Frm_cameback
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saving always passes through SaveData, so the permission check there also applies to the
    ''' toolbar button.
    ''' </summary>
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub CalculateCost()
        Dim mySql As String
        Dim mQuan, mCost, mCut, mSum As Decimal
        Dim mCode, mCostType, mCutType As String
        Dim mItem As Integer
        Dim mParamName As String
        Dim mParam As Object

        ' The Finally block sets this back to True whether the calculation succeeds or fails.
        mChkLoop = False
        ' Provider objects come from myDatabasetype: 0 is OleDb, 1 is SQL Server and 2 is MySQL.
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mQuan = CDec(GridView.GetFocusedRowCellValue("Quan"))
            mCut = CDec(GridView.GetFocusedRowCellValue("Stcut"))
            ' Addquan is quantity times cut factor, e.g. Quan 4 with Stcut 2.5 stores 10.
            mSum = mQuan * mCut
            GridView.SetFocusedRowCellValue(GridView.Columns.Item("Addquan"), mSum)

            If mQuan > 0 Then
                mCode = GridView.GetFocusedRowCellValue("Stcode")
                mItem = GridView.GetFocusedRowCellValue("Stitem")
                mCostType = GridView.GetFocusedRowCellValue("Costtype")
                mCutType = GridView.GetFocusedRowCellValue("Cuttype")
                ' OleDb binds "?" placeholders by position, while the other providers match the
                ' named @Stcode marker. The parameter added below is named @Stcode in both cases.
                If myDatabasetype = 0 Then
                    mParamName = "?"
                Else
                    mParamName = "@Stcode"
                End If
                If mCostType = "1" Then
                    mySql = "Select  *  From View_stcount  Where Stcode=" + mParamName
                    mySql = mySql + " And Stitem=" + CStr(mItem)
                    With myConn
                        If .State = ConnectionState.Open Then .Close()
                        .ConnectionString = myStrConn
                        .Open()
                    End With
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Parameters.Clear()
                        mParam = .CreateParameter()
                        mParam.ParameterName = "@Stcode"
                        mParam.Value = mCode
                        .Parameters.Add(mParam)
                    End With
                    mySqldr = myCmd.ExecuteReader
                    ' Read runs before the HasRows check. With no matching row, mCost keeps its
                    ' starting value of 0. A value that CDec cannot convert, such as a database
                    ' null, also gives 0.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Try
                            mCost = mCut * CDec(mySqldr.Item("Stdcost"))
                        Catch
                            mCost = 0
                        End Try
                    End If
                    mySqldr.Close()
                End If

                If mCostType = "2" Then
                    ' Cost type 2 uses the received goods' average unit price since myDatebegin,
                    ' skipping Buystatus '3'. That average is multiplied by the cut factor, e.g.
                    ' amounts 100 and 200 over quantities 10 and 20 give 10, so Stcut 2 gives Cost
                    ' 20.
                    mySql = "Select (Sum(Amount)/Sum(Addquan) ) as Costs" & _
                            "  From View_recv Where Stcode=" + mParamName
                    mySql = mySql + " And Days Between " + SeekDate(myDatebegin) + " And " + SeekDate(Now)
                    mySql = mySql + " And Buystatus<>'3' "
                    With myConn
                        If .State = ConnectionState.Open Then .Close()
                        .ConnectionString = myStrConn
                        .Open()
                    End With
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Parameters.Clear()
                        mParam = .CreateParameter()
                        mParam.ParameterName = "@Stcode"
                        mParam.Value = mCode
                        .Parameters.Add(mParam)
                    End With
                    mySqldr = myCmd.ExecuteReader
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Try
                            mCost = mCut * CDec(mySqldr.Item("Costs"))
                        Catch
                            mCost = 0
                        End Try
                    End If
                    mySqldr.Close()
                End If
                ' Type 3 costs nothing, and any other type code also leaves mCost at 0.
                If mCostType = "3" Then
                    mCost = 0
                End If
            Else
                mCost = 0

            End If
            ' Cost is written even when the quantity is 0 or less, which resets it to 0.
            GridView.SetFocusedRowCellValue(GridView.Columns.Item("Cost"), mCost)

            ' Sumcost is unit cost times quantity, e.g. Cost 20 and Quan 4 give 80.
            mSum = mCost * mQuan
            GridView.SetFocusedRowCellValue(GridView.Columns.Item("Sumcost"), mSum)
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
            ' The connection is closed here on every path, including after an error shown above.
            If myConn IsNot Nothing AndAlso myConn.State = ConnectionState.Open Then myConn.Close()
        End Try
    End Sub
    Private Sub Cal()
        Dim mTotal As Decimal
        Try
            ' The summary is recomputed first so the total includes the Sumcost just written. Any
            ' failure is silently ignored and leaves TxtTotalcost unchanged.
            GridView.UpdateTotalSummary()
            mTotal = Sumcost.SummaryItem.SummaryValue
            TxtTotalcost.Value = Sumcost.SummaryItem.SummaryValue
        Catch
        End Try
    End Sub
    Private Sub ShowStcount(ByVal SeekCode As String)
    End Sub
    Private Sub SaveData()
        ' When the user may neither add nor edit, saving does nothing.
        If mCanadd = "N" And mCanedit = "N" Then

        Else
            ' A mode of "A" from ChkMode on the form's caption inserts a record, and any other
            ' mode updates one.
            If ChkMode(Me.Text) = "A" Then
                AddData()
            Else
                EditData()
            End If

        End If
    End Sub
End Class

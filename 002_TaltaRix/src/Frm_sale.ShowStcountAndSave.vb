' Looks up the stock record for the grid's focused row in View_stcount and copies its item number,
' usable count, cut value and one of five prices into that row, then reruns the cost, reduction
' and tax calculations. The price column is picked from the first letter of the price-type combo.
' The shared connection, command and reader fields are rebuilt on each lookup, and mChkLoop stays
' False until the lookup ends. Saving goes through a permission check and then adds or edits,
' depending on the form's mode.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Imports DevComponents
Imports DevComponents.DotNetBar

Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dialogs
Imports Stimulsoft.Report.Engine
Imports Stimulsoft.Report.Export
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Print
Imports System.Security.Permissions
Imports System.Drawing.Printing
Imports System.Printing
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form


    Private Sub ShowStcount(ByVal SeekCode As String)
        Dim dsShow As DataSet
        Dim focusedStcode As String
        Dim Sql As String
        Dim paramMarker As String = "@Stcode"
        Dim stitemMarker As String = "@Stitem"
        Dim stcodeParam As Object
        Dim stitemParam As Object

        ' SeekCode is only checked for emptiness; the query takes its Stcode from the focused grid
        ' row instead.
        If SeekCode.Length = 0 Then Exit Sub
        ' Set False for the whole lookup and set back to True in Finally, so it is restored even
        ' when the query fails.
        mChkLoop = False
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
                ' OleDb uses positional "?" markers, so the parameter names are not used and the
                ' Stcode parameter must be added before Stitem; SqlClient and MySQL match the
                ' named @ markers.
                paramMarker = "?"
                stitemMarker = "?"
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Sql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            focusedStcode = GridView.GetFocusedRowCellValue("Stcode")
            Sql = "Select * From View_stcount  Where Stcode =" & paramMarker
            Sql = Sql & " And Stitem =" & stitemMarker
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Parameters.Clear()
                stcodeParam = .CreateParameter()
                stcodeParam.ParameterName = "@Stcode"
                ' A null focused Stcode is sent as an empty string instead of a null parameter.
                stcodeParam.Value = If(focusedStcode, "")
                .Parameters.Add(stcodeParam)
                stitemParam = .CreateParameter()
                stitemParam.ParameterName = "@Stitem"
                stitemParam.Value = myFormParameterStrA
                .Parameters.Add(stitemParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Dim getStitem As Integer
                Dim getStcount As String
                Dim getStcut As Decimal
                Dim getPrice As Decimal
                Dim getPriceB As Decimal
                Dim getPriceC As Decimal
                Dim getPriceD As Decimal
                Dim getPriceE As Decimal

                Dim HeadPriceType As String


                ' A database null in any of these columns fails the conversion, which lands in the
                ' Catch and shows the error message.
                getStitem = mySqldr.Item("Stitem")
                getStcount = mySqldr.Item("Usecount")
                getStcut = mySqldr.Item("Stcut")

                getPrice = mySqldr.Item("PriceA")
                getPriceB = mySqldr.Item("PriceB")
                getPriceC = mySqldr.Item("PriceC")
                getPriceD = mySqldr.Item("PriceD")
                getPriceE = mySqldr.Item("PriceE")

                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), getStitem)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), getStcount)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), getStcut)
                ' Only the first character counts: a combo text starting with "C" selects PriceC,
                ' and any other start, including empty text, falls back to PriceA.
                HeadPriceType = Mid(ComboArpricetype.Text, 1, 1)
                If HeadPriceType = "B" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), getPriceB)
                ElseIf HeadPriceType = "C" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), getPriceC)
                ElseIf HeadPriceType = "D" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), getPriceD)
                ElseIf HeadPriceType = "E" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), getPriceE)
                Else
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), getPrice)
                End If


                myConn.Close()
            Else
                ' When no stock row matches, the item, count, cut and price cells are reset to
                ' zero or empty.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0)
                myConn.Close()
            End If
            mySqldr.close()
            ' These recalculations run for both the found and not-found cases, after the reader
            ' has been closed.
            CalculateCost()
            CalcalateReduce()
            CalTax()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub SaveData()
        ' Saving is blocked only when both the add and edit rights are "N"; if either one is
        ' allowed, the call goes on.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' The mode comes from the form caption: "A" adds a new record, and any other result edits
        ' the existing one.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
End Class

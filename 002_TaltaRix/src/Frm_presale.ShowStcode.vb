' Fills the focused row of the presale grid from a stock-code lookup, picking a price tier from
' the combo box and, for serial-tracked items, the first active serial and its location.
' ShowStcode builds a command type to match the database, reopens the shared connection and reads
' the stock view. It writes the row's cells, then may run a second query on the same command and
' connection. It finishes by calling CalculateCost and CalTax. mChkLoop is cleared on entry and
' set to True only when the whole path finishes without an exception.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports MySql.Data.MySqlClient

Partial Public Class Frm_presale
    Inherits System.Windows.Forms.Form

    Private Sub ShowStcode(ByVal SeekCode As String)
        Dim mSNtype As String
        Dim StrSql As String
        Dim aPrice As Decimal
        Dim bPrice As Decimal
        Dim cPrice As Decimal
        Dim dPrice As Decimal
        Dim ePrice As Decimal
        Dim usePricetype As String
        Dim paramMark As String
        Dim myParam As Object

        ' mChkLoop stays False if the method returns early on an empty code or ends in the Catch
        ' block.
        mChkLoop = False
        ' myDatabasetype 0, 1 and 2 select OleDb, SqlClient and MySql commands; any other value
        ' leaves myCmd as it was.
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New SqlClient.SqlCommand
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Try

            ' An empty code returns before the connection is touched. A Nothing code throws here
            ' and is handled by the Catch block, which shows the error message.
            If SeekCode.Length = 0 Then
                Return
            End If

            With myConn
                ' The connection is closed first because an ADO.NET connection string can only be
                ' assigned while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds parameters by position with "?", while SqlClient and MySql match the
            ' "@Stcode" name. So the parameter below is named "@Stcode" in every case.
            If myDatabasetype = 0 Then
                paramMark = "?"
            Else
                paramMark = "@Stcode"
            End If

            ' Only stock-view rows with Stitem=1 are matched.
            StrSql = "Select * From View_stlocationcount Where Stcode=" & paramMark & " "
            StrSql = StrSql & " And  Stitem=1"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                .Parameters.Clear()
                myParam = .CreateParameter()
                myParam.ParameterName = "@Stcode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With
            ' Read is called before HasRows is checked. Only the first matching row is used; any
            ' further rows are ignored.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' A DBNull price cannot convert to Decimal and throws into the Catch block.
                aPrice = mySqldr.Item("PriceA")
                bPrice = mySqldr.Item("PriceB")
                cPrice = mySqldr.Item("PriceC")
                dPrice = mySqldr.Item("PriceD")
                ePrice = mySqldr.Item("PriceE")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), mySqldr.Item("Stcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), mySqldr.Item("Stdes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), mySqldr.Item("Costtype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), mySqldr.Item("SNtype"))
                ' Quantity starts at 1 and the cut quantity copies the item's Stcut value.
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mySqldr.Item("Stcut"))

                ' The first character of the combo text picks the tier. For example, "C..." uses
                ' cPrice, while an empty text or any letter other than B to E falls through to
                ' aPrice.
                usePricetype = Mid(ComboArpricetype.Text, 1, 1)
                If usePricetype = "B" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), bPrice)
                ElseIf usePricetype = "C" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), cPrice)
                ElseIf usePricetype = "D" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), dPrice)
                ElseIf usePricetype = "E" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), ePrice)
                Else
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), aPrice)
                End If
                ' These location cells come from the stock view and are overwritten below when the
                ' item is serial-tracked.
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationmain"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("Stlayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("Stbox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("Stchannel"))

                GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), mySqldr.Item("Sttype"))
                ' Only an exact "Y" triggers the serial lookup.
                mSNtype = mySqldr.Item("SNtype")
                If mSNtype = "Y" Then
                    ' The first reader must be closed before the same command runs again on this
                    ' connection.
                    mySqldr.Close()
                    StrSql = "Select  *  From View_stsn  Where  Stcode=" & paramMark & " "
                    StrSql = StrSql & " And SNStatus='Y'"
                    ' Ordering by SN makes the first row read the lowest active serial.
                    StrSql = StrSql & " Order by SN"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrSql
                        .Connection = myConn
                        .Parameters.Clear()
                        myParam = .CreateParameter()
                        myParam.ParameterName = "@Stcode"
                        myParam.Value = SeekCode
                        .Parameters.Add(myParam)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("SNLayer"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("SNBox"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("SNChannel"))
                    Else
                        ' With no active serial, the SN and location cells are blanked, replacing
                        ' the stock-view location set above.
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                    End If
                End If
            Else
                ' With no matching item, every other cell is reset but Stcode keeps the code that
                ' was typed.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), "")
                ' The connection is closed here and again after the recalculation. Closing an
                ' already closed ADO.NET connection has no effect.
                myConn.Close()
            End If
            ' The recalculation runs on both the found and not-found paths, so totals reflect
            ' either the loaded values or the zeros.
            CalculateCost()
            CalTax()
            mChkLoop = True
            myConn.Close()
        Catch ex As Exception
            ' The message is prefixed with mErrorMsg. The grid keeps whatever cells were set
            ' before the failure.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

End Class

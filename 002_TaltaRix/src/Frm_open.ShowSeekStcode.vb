' Fills the grid's focused row with stock data for a typed stock code and prices it by the
' customer's price tier. ShowSeekStcode picks a database provider from myDatabasetype, opens
' myConn from myStrConn, and then runs up to three queries through the shared myCmd and mySqldr
' fields. The first query reads the customer's tier from Arcode, the second reads the stock row
' from View_stlocationcount, and the third, for serial-tracked items only, reads the first
' matching serial from View_stsn in SN order. AddSeekParameter binds every value and returns the
' placeholder text that the active provider expects. mChkLoop stays False while the row is
' written, and CalculateCost runs once the stock path has finished.
Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

#Region "Method"

    Private Function AddSeekParameter(ByVal Name As String, ByVal Value As Object) As String
        Dim prm As Object
        prm = myCmd.CreateParameter()
        prm.ParameterName = "@" & Name
        prm.Value = Value
        myCmd.Parameters.Add(prm)
        ' OleDb binds "?" markers by position, not by name, so callers must add parameters in the
        ' same order their placeholders appear in the SQL text.
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & Name
    End Function

    ''' <summary>
    ''' Looks up SeekCode, writes its values into the focused grid row, and reports any failure in a
    ''' message box instead of throwing.
    ''' </summary>
    Private Sub ShowSeekStcode(ByVal SeekCode As String)
        Dim StrSqlCmd As String
        Dim Arpricetype As String = "A"
        Dim sqlLo As String
        Dim ArpriceA As Decimal, ArpriceB As Decimal, ArpriceC As Decimal, ArpriceD As Decimal, ArpriceE As Decimal
        Dim Location As String, stlayer As String, stbox As String, stchannel As String

        ' An empty code returns here, before mChkLoop is touched, so the flag keeps its previous
        ' value.
        If SeekCode.Length = 0 Then Exit Sub
        ' Cleared for the whole lookup; the Finally block sets it back to True on every path past
        ' this point, including errors.
        mChkLoop = False
        ' 2 selects MySql, 1 selects SqlClient and 0 selects OleDb; any other value keeps whatever
        ' objects myConn and myCmd already hold.
        Select Case myDatabasetype
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
        End Select

        StrSqlCmd = ""
        Try
            'we begin the connection.
            With myConn
                ' ConnectionString can only be assigned while the connection is closed, which
                ' matters when a reused connection is still open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '-----Arprice----
            myCmd.Parameters.Clear()
            ' myCmd is reused for every query, so its parameters are cleared first; leftovers
            ' would shift OleDb's positional binding. The tier stays "A" when the customer has no
            ' Arcode row.
            StrSqlCmd = "Select * From Arcode Where Arcode=" & AddSeekParameter("Arcode", TxtArcode.Text)
            With myCmd
                'Set the command type.
                .CommandType = CommandType.Text
                'Set the command text (stored procedure name or SQL statement).
                .CommandText = StrSqlCmd
                'Set the connection.
                .Connection = myConn
                'Execute the command
                mySqldr = .ExecuteReader
            End With
            ' Only the first returned row is used; HasRows guards the Item reads.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Arpricetype = mySqldr.Item("Arpricetype")
            End If
            mySqldr.Close()

            myCmd.Parameters.Clear()
            ' The Stitem=1 condition is fixed SQL text and adds no parameter.
            StrSqlCmd = "Select * From View_stlocationcount Where Stcode=" & AddSeekParameter("Stcode", SeekCode)
            StrSqlCmd = StrSqlCmd & " And  Stitem=1"
            'and show stock balance
            With myCmd
                'Set the command type.
                .CommandType = CommandType.Text
                'Set the command text (stored procedure name or SQL statement).
                .CommandText = StrSqlCmd
                'Set the connection.
                .Connection = myConn
                'Execute the command
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' All five tier prices are read up front; the customer's tier picks one of them
                ' below.
                ArpriceA = mySqldr.Item("PriceA")
                ArpriceB = mySqldr.Item("PriceB")
                ArpriceC = mySqldr.Item("PriceC")
                ArpriceD = mySqldr.Item("PriceD")
                ArpriceE = mySqldr.Item("PriceE")

                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), mySqldr.Item("Stcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), mySqldr.Item("Stdes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))

                ' The view's Usecount value goes into the grid's Stcount column.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationmain"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("StLayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("StBox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("StChannel"))

                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), mySqldr.Item("Costtype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), mySqldr.Item("SNtype"))

                ' A found item starts at quantity 1, and Cutquan copies Stcut as a Decimal.
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), CDec(mySqldr.Item("Stcut")))
                GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), mySqldr.Item("Sttype"))

                GridView.SetFocusedRowCellValue(GridView.Columns("Openstatus"), "PR")
                GridView.SetFocusedRowCellValue(GridView.Columns("Recvstatus"), "-")

                ' Tier "C" puts PriceC in Price; "A", an empty value or any unlisted letter falls
                ' through to PriceA.
                If Arpricetype = "B" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), ArpriceB)
                ElseIf Arpricetype = "C" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), ArpriceC)
                ElseIf Arpricetype = "D" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), ArpriceD)
                ElseIf Arpricetype = "E" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), ArpriceE)
                Else
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), ArpriceA)
                End If
                ' The location fields are copied before the reader closes, because the serial
                ' query needs them as parameters afterwards.
                Location = mySqldr.Item("Locationmain")
                stlayer = mySqldr.Item("StLayer")
                stbox = mySqldr.Item("StBox")
                stchannel = mySqldr.Item("StChannel")

                ' The open reader must be closed before another ExecuteReader can run on the same
                ' connection; non-serial items keep it open until the shared Close below.
                If mySqldr.Item("SNtype") = "Y" Then
                    mySqldr.Close()

                    '*****Serialnumber**
                    myCmd.Parameters.Clear()
                    ' Parameters are added in placeholder order (Stcode, Locationcode, SNLayer,
                    ' SNBox, SNChannel), which keeps OleDb binding correct.
                    StrSqlCmd = "Select  *  From View_stsn  " & _
                           "WHERE  Stcode=" & AddSeekParameter("Stcode", SeekCode) & " "
                    sqlLo = " And Locationcode=" & AddSeekParameter("Locationcode", Location) & " "
                    sqlLo = sqlLo & " And SNLayer=" & AddSeekParameter("SNLayer", stlayer) & " "
                    sqlLo = sqlLo & " And SNBox=" & AddSeekParameter("SNBox", stbox) & " "
                    sqlLo = sqlLo & " And SNChannel=" & AddSeekParameter("SNChannel", stchannel) & " "
                    StrSqlCmd = StrSqlCmd & sqlLo
                    StrSqlCmd = StrSqlCmd + " And SNStatus='Y'"
                    StrSqlCmd = StrSqlCmd & " Order by SN"

                    '------ Run Sql------
                    With myCmd
                        'Set the command type.
                        .CommandType = CommandType.Text
                        'Set the command text (stored procedure name or SQL statement).
                        .CommandText = StrSqlCmd
                        'Set the connection.
                        .Connection = myConn
                        'Execute the command
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    ' A found serial overwrites the location columns with the serial's own
                    ' location; if none matches, the serial and location cells are blanked
                    ' instead.
                    If mySqldr.HasRows = True Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("SNLayer"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("SNBox"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("SNChannel"))
                    Else
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                    End If
                End If
            Else
                ' No stock row resets the line's fields to blanks or zeros, but the Stcode cell
                ' keeps the code the user typed.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")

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
                GridView.SetFocusedRowCellValue(GridView.Columns("Openstatus"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Recvstatus"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Returnquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stockstatus"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), "")
            End If
            mySqldr.Close()
            myConn.Close()
            ' Runs after the row has been filled and the connection closed, so it sees the new
            ' cell values.
            CalculateCost()

            myConn.Close()
        Catch ex As Exception
            ' Cells written before the failure keep their values; only the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub

#End Region

End Class

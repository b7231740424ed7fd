' Fills the focused row of the sale grid from a stock code. It opens a connection of the kind
' chosen by myDatabasetype and reads the stock view row for that code. It copies that row's fields
' into the grid, along with the price that matches the selected price type. For items whose SNtype
' is "Y", it then looks up a serial number at the same location, layer, box and channel. If no
' stock row matches, the row's other cells are reset to blanks and zeros. Afterwards
' CalculateCost, CalcalateReduce and CalTax recompute the figures, and mChkLoop stays False for
' the whole lookup.
Imports DevExpress.XtraEditors.Repository

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

#Region "Function"
    Private Sub ShowSeekStcode(ByVal SeekCode As String)

        ' An empty code returns before mChkLoop changes, before any connection is made and before
        ' any grid cell is touched.
        If SeekCode.Length = 0 Then Exit Sub
        mChkLoop = False

        ' 0 selects OLE DB, 1 the SQL Server client and 2 MySQL. Any other value leaves myConn and
        ' myCmd as they were, so the objects from an earlier call would be reused.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand

        End Select

        Dim mySQL As String = ""
        ' OLE DB takes positional "?" marks, so parameters must be added in the same order as the
        ' marks appear in the SQL. The other providers use named marks: ParamMark("Stcode") gives
        ' "?" when myDatabasetype is 0 and "@Stcode" otherwise.
        Dim ParamMark As Func(Of String, String) = Function(name As String) If(myDatabasetype = 0, "?", "@" & name)
        ' The parameter is created by the command itself, so it has the provider's own type. Every
        ' name gets "@", but with OLE DB only the position of the parameter counts.
        Dim AddParam As Action(Of String, Object) = Sub(name As String, value As Object)
                                                        Dim myParam As Object = myCmd.CreateParameter()
                                                        myParam.ParameterName = "@" & name
                                                        myParam.Value = value
                                                        myCmd.Parameters.Add(myParam)
                                                    End Sub
        ' fill parts detail to grid sale
        Dim mylocationcode, mystcode As String
        Dim Sprice, Sprice_B, Sprice_C, Sprice_D, Sprice_E As Decimal
        Dim mybox, mychannel, mylayer As String


        Try
            With myConn
                ' The connection is closed first because ConnectionString cannot be changed while
                ' the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'select stock
            mySQL = "Select * From View_stlocationcount Where Stcode=" & ParamMark("Stcode")
            ' Only stock rows with Stitem equal to 1 can match.
            mySQL = mySQL & " And  Stitem=1"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                ' No Clear is needed here because the command was created new in the Select Case
                ' above, so it starts with no parameters.
                AddParam("Stcode", SeekCode)
                mySqldr = .ExecuteReader

            End With
            ' The result of Read is not checked. HasRows decides whether anything was found, and
            ' only the first row is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then

                Sprice = mySqldr.Item("PriceA")
                Sprice_B = mySqldr.Item("PriceB")
                Sprice_C = mySqldr.Item("PriceC")
                Sprice_D = mySqldr.Item("PriceD")
                Sprice_E = mySqldr.Item("PriceE")

                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), mySqldr.Item("Stcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), mySqldr.Item("Stdes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationmain"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))

                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("StLayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("StBox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("StChannel"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), mySqldr.Item("Costtype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), mySqldr.Item("SNtype"))
                ' A found item starts with a quantity of 1, and Cutquan is set to Stcut converted
                ' to Decimal.
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)

                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), CDec(mySqldr.Item("Stcut")))


                GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), mySqldr.Item("Sttype"))

                ' The first character of the price-type combo text picks the price column. For
                ' example, text starting with "C" gives PriceC. Any other letter, including "A" or
                ' empty text, falls back to PriceA.
                Select Case Mid(ComboArpricetype.Text, 1, 1)
                    Case "B"
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), Sprice_B)
                    Case "C"
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), Sprice_C)
                    Case "D"
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), Sprice_D)
                    Case "E"
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), Sprice_E)
                    Case Else
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), Sprice)
                End Select

                ' The location, layer, box and channel are kept in variables because the serial
                ' query needs them as filters after this reader is closed.
                mylocationcode = mySqldr.Item("Locationmain")
                mylayer = mySqldr.Item("StLayer")
                mybox = mySqldr.Item("StBox")
                mychannel = mySqldr.Item("StChannel")

                ' The stock reader is closed before the command runs again on the same connection,
                ' which serves one open reader at a time.
                If mySqldr.Item("SNtype") = "Y" Then
                    mySqldr.Close()
                    mySQL = "Select  *  From View_stsn  WHERE  Stcode=" & ParamMark("Stcode") & " "
                    mySQL = mySQL & " And Locationcode=" & ParamMark("Locationcode") & " "
                    mySQL = mySQL & " And SNLayer=" & ParamMark("SNLayer") & " "
                    mySQL = mySQL & " And SNBox=" & ParamMark("SNBox") & " "
                    mySQL = mySQL & " And SNChannel=" & ParamMark("SNChannel") & " "
                    mySQL = mySQL & " And SNStatus='Y'"

                    mySQL = mySQL & " Order by SN"


                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        ' Clear drops the Stcode parameter left from the stock query, so that the
                        ' five new parameters line up in order with the five marks.
                        .Parameters.Clear()
                        AddParam("Stcode", SeekCode)
                        AddParam("Locationcode", mylocationcode)
                        AddParam("SNLayer", mylayer)
                        AddParam("SNBox", mybox)
                        AddParam("SNChannel", mychannel)
                        mySqldr = .ExecuteReader

                    End With
                    ' Because rows are ordered by SN, the first row read has the lowest serial
                    ' with SNStatus "Y". Its location fields then overwrite the ones taken from
                    ' the stock row.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))

                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("SNLayer"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("SNBox"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("SNChannel"))
                    Else
                        ' When no serial matches, the SN and location cells are blanked, while the
                        ' price and quantity set above are kept.
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")

                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                    End If
                End If


            Else

                ' The Stcode cell is left holding whatever code was entered. Numeric cells are
                ' reset with 0D so that they receive Decimal values.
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
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0D)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0D)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0D)
                GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0D)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0D)

                GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), 0D)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0D)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0D)
                GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0D)

                GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), "")

            End If

            ' This closes whichever reader is still open: the serial reader when SNtype was "Y",
            ' otherwise the stock reader.
            mySqldr.Close()
            myConn.Close()
            ' The recalculations run after the row is filled, in the order cost, then reduction,
            ' then tax. They also run when the code was not found, so the zeroed row is recomputed
            ' too.
            Call CalculateCost()
            Call CalcalateReduce()
            Call CalTax()
            myConn.Close()

        Catch ex As Exception
            ' The error text is prefixed with mErrorMsg. Exiting here skips the recalculations, so
            ' the row keeps whatever cells were set before the failure.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        Finally
            ' Finally sets mChkLoop back to True on both success and error.
            mChkLoop = True


        End Try

    End Sub


#End Region


End Class

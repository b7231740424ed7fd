' Fills the focused row of an order grid from a stock lookup and lets the user pick a stock count
' through a dialog. ShowStcode picks connection and command classes by myDatabasetype and queries
' View_stlocationcount for the given code with Stitem=1. It copies the first matching row into the
' focused grid row, or blanks the row when nothing matches, then runs CheckDup, CalTempall,
' CalculateCost and CalTaxPaytype in that order. Both methods share mChkLoop as a guard:
' ShowStcode does nothing while it is False. RpStcount_ButtonClick opens Frm_seekstcount for the
' focused code and reads the choice back from myFormParameterStrA.
Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SeekCode is the stock code to look up, and mSN is written to the SN cell when a match is
    ''' found.
    ''' </summary>
    Private Sub ShowStcode(ByVal SeekCode As String, ByVal mLocationCode As String, ByVal mSN As String)
        ' Case 0 builds OLE DB objects, case 1 SqlClient objects and case 2 MySQL objects; any
        ' other value leaves myConn and myCmd as they were.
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
        Dim mCmdtxt As String
        Dim mSqldrOledb As OleDb.OleDbDataReader
        Dim mSqldrSql As SqlClient.SqlDataReader
        Dim mSqldrMysql As MySql.Data.MySqlClient.MySqlDataReader
        ' While mChkLoop is False, a call that arrives during a lookup or during an outside cell
        ' write returns at once.
        If mChkLoop = True Then
            Try
                ' Exit Sub inside the Try still runs the Finally block.
                If SeekCode.Length = 0 Then Exit Sub
                mChkLoop = False
                With myConn
                    ' Closing first lets the shared connection be reused if an earlier call left
                    ' it open, since ConnectionString can only be set on a closed connection.
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' OLE DB binds parameters by position with ?, while SqlClient and MySQL match the
                ' named @Stcode marker, so one parameter named @Stcode serves both texts.
                If myDatabasetype = 0 Then
                    mCmdtxt = "Select * From View_stlocationcount Where Stcode=? And Stitem=1"
                Else
                    mCmdtxt = "Select * From View_stlocationcount Where Stcode=@Stcode And Stitem=1"
                End If
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mCmdtxt
                    .Connection = myConn
                    .Parameters.Clear()
                    ' CreateParameter is reached through Object, so the same late-bound code works
                    ' for all three providers.
                    Dim mParam As Object = .CreateParameter()
                    mParam.ParameterName = "@Stcode"
                    mParam.Value = SeekCode
                    .Parameters.Add(mParam)
                    mySqldr = .ExecuteReader
                End With
                ' Only the first returned row is used; with no rows HasRows is False and the row
                ' is blanked instead.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), mySqldr.Item("Stcode"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), mySqldr.Item("Stdes"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Stcount"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationmain"))
                    ' Grid and view names differ here: Layer, Box and Channel are filled from
                    ' Stlayer, Stbox and Stchannel.
                    GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("Stlayer"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("Stbox"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("Stchannel"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), mySqldr.Item("Costtype"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), mySqldr.Item("SNtype"))
                    ' A found code always starts with a quantity of 1.
                    GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
                    ' Index 0 to 4 of ComboArpricetype picks PriceA to PriceE, so index 2 copies
                    ' PriceC; any other index leaves the Price cell unchanged.
                    If ComboArpricetype.SelectedIndex = 0 Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mySqldr.Item("PriceA"))
                    ElseIf ComboArpricetype.SelectedIndex = 1 Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mySqldr.Item("PriceB"))
                    ElseIf ComboArpricetype.SelectedIndex = 2 Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mySqldr.Item("PriceC"))
                    ElseIf ComboArpricetype.SelectedIndex = 3 Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mySqldr.Item("PriceD"))
                    ElseIf ComboArpricetype.SelectedIndex = 4 Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mySqldr.Item("PriceE"))
                    End If
                    ' Multiplying by 1.0 turns Stcut into a Double, so a Stcut of 6 gives a
                    ' Cutquan of 6.0.
                    GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mySqldr.Item("Stcut") * 1.0)
                    GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mSN)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), mySqldr.Item("Sttype"))
                Else
                    ' A code with no match clears every cell written above, using 0 or 0.0 in
                    ' numeric columns, so no values from an earlier code stay in the row.
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0.0)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.0)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
                    GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), "")
                End If

                mySqldr.Close()
                myConn.Close()
                ' The guard is reopened and the reader released before the recalculations run on
                ' the updated row.
                mChkLoop = True
                CheckDup()
                CalTempall()
                CalculateCost()
                CalTaxPaytype()
                myConn.Close()
                ' Setting KeyPreview to False stops the form from seeing key events before its
                ' controls.
                Me.KeyPreview = False
            Catch ex As Exception
                MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
            Finally
                ' Finally restores the guard on every exit, so an early return or an error cannot
                ' block later lookups.
                mChkLoop = True
            End Try
        End If
    End Sub

    Private Sub RpStcount_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpStcount.ButtonClick
        ' A blank or whitespace-only code ends the click without opening the dialog.
        If Trim(GridView.GetFocusedRowCellValue("Stcode")).Length = 0 Then Exit Sub
        Dim mFrmSeekstcount As New Frm_seekstcount
        mFrmSeekstcount.Location = New Point(129, 101)
        mFrmSeekstcount.TxtStcode.Text = GridView.GetFocusedRowCellValue("Stcode")
        mFrmSeekstcount.TxtStdes.Text = GridView.GetFocusedRowCellValue("Stdes")
        mFrmSeekstcount.ShowDialog(Me)
        ' ShowStcount runs with whatever value the dialog left, even an empty one; only a
        ' non-empty value is written into the Item cell.
        ShowStcount(myFormParameterStrA)
        If myFormParameterStrA.Length > 0 Then
            ' The guard is cleared around the Item write, so ShowStcode ignores any call that this
            ' change sets off.
            mChkLoop = False
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), myFormParameterStrA)
            mChkLoop = True
        End If

    End Sub

End Class

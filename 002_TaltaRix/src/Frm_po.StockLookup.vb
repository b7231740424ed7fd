' Fills the focused row of the form's item grid from stock records and then reruns the form's
' cost, item and tax calculations. ShowStcode looks a stock code up in View_stlocationcount at
' Stitem 1, then either copies its unit, location and type columns into the row or blanks the row.
' The RepStcount button opens Frm_seekstcount. When the shared myFormParameterStrA comes back
' non-empty, ShowStcount fetches that unit from Stcodecount and rewrites the row's unit, cut and
' quantity columns. Both lookups create a fresh connection and command of the kind chosen by
' myDatabasetype and share the form-level myConn, myCmd and mySqldr fields.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_po
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up SeekCode and writes the result into the focused grid row, with Chkquan as the
    ''' quantity; an empty code returns at once without touching the row or running the
    ''' calculations.
    ''' </summary>
    Private Sub ShowStcode(ByVal SeekCode As String, ByVal Chkquan As Decimal)
        mChkLoop = False
        If SeekCode.Length = 0 Then Exit Sub
        ' 0 selects OleDb, 1 SQL Server and 2 MySQL, and the same value picks the parameter
        ' placeholder below; any other value keeps the previous connection and command objects.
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

        Dim Str As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds parameters by position with "?", so the name given to AddWithValue
            ' matters only for the other two providers. Stitem=1 limits the match to the code's
            ' first unit row.
            Str = "Select * From View_stlocationcount Where Stcode=" & If(myDatabasetype = 0, "?", "@Stcode") & " And Stitem=1"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Parameters.AddWithValue("@Stcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first returned row is used, and HasRows tells a match from an empty result.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), mySqldr.Item("Stcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), mySqldr.Item("Stdes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), mySqldr.Item("Costtype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), mySqldr.Item("SNtype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), Chkquan)
                ' Addquan is the cut factor times the quantity; for example, Stcut 12 and Chkquan
                ' 3 give 36.
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), mySqldr.Item("Stcut") * Chkquan)
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationmain"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("Stlayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("Stbox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("Stchannel"))
            Else
                ' With no match, every column is reset to an empty string or zero, so values from
                ' an earlier code do not stay in the row.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
            End If
            mySqldr.Close()
            myConn.Close()
            ' Recalculation runs after the reader and connection are closed, on the values just
            ' written to the row.
            CalculateCost()
            Caldataitem()
            CalTax()
            ' mChkLoop returns to True only on this path; the Catch branch leaves it False.
            mChkLoop = True
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the unit picker modally for the row's code and description, then reads the choice from
    ''' myFormParameterStrA after it closes; an empty value means nothing is changed.
    ''' </summary>
    Private Sub RepStcount_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepStcount.ButtonClick
        Dim MyFrm As New Frm_seekstcount
        MyFrm.TxtStcode.Text = CStr(GridView.GetFocusedRowCellValue("Stcode"))
        MyFrm.TxtStdes.Text = CStr(GridView.GetFocusedRowCellValue("Stdes"))
        MyFrm.Location = New Point(129, 101)
        MyFrm.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then
            ShowStcount(myFormParameterStrA)
            ' Writes the chosen unit string over the Stitem that ShowStcount copied from the
            ' database.
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' SeekCode is checked only for emptiness. The query takes the code from the focused row and
    ''' the unit from myFormParameterStrA, which must hold a number for CDec to succeed.
    ''' </summary>
    Private Sub ShowStcount(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        mChkLoop = False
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
        Dim StcodeValue As String
        Dim Str As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            StcodeValue = CStr(GridView.GetFocusedRowCellValue("Stcode"))

            Str = "Select * From Stcodecount Where Stcode =" & If(myDatabasetype = 0, "?", "@Stcode")
            ' The Stcode parameter is added before Stitem, matching the placeholder order that
            ' OleDb needs.
            Str &= " And Stitem =" & If(myDatabasetype = 0, "?", "@Stitem")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Parameters.AddWithValue("@Stcode", StcodeValue)
                .Parameters.AddWithValue("@Stitem", CDec(myFormParameterStrA))
                mySqldr = .ExecuteReader
            End With
            Dim Quan As String = CStr(GridView.GetFocusedRowCellValue("Quan"))
            mySqldr.Read()
            ' If no unit row matches, the grid row is left as it was, but cost and item totals are
            ' still recalculated.
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
                ' Uses the same rule as ShowStcode with the row's existing quantity; for example,
                ' Stcut 6 and Quan 4 give 24.
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), mySqldr.Item("Stcut") * Quan)
            End If
            mySqldr.Close()
            myConn.Close()
            CalculateCost()
            Caldataitem()
            myConn.Close()
            ' The form stops previewing key events after a successful unit change.
            KeyPreview = False
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' Finally sets mChkLoop back to True whether or not the lookup failed.
            mChkLoop = True
        End Try
    End Sub

End Class

' Supports a receiving form: it loads a supplier's details and phone numbers into text boxes and
' reacts to edits in the item grid by looking up tool codes and locations, recalculating
' quantities and costs, and rejecting serial numbers that repeat or already exist in stock. Every
' query picks OleDb, SQL Server or MySQL classes from myDatabasetype (0, 1, 2) and reads through
' the shared mySqldr reader. The form-wide flag mChkLoop gates the grid handler: code that writes
' cells itself clears it first so those writes do not start lookups and checks again, then sets it
' back to True.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_recvtool
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the supplier fields for SeekCode, then builds comma-joined telephone and fax lists
    ''' from the Apphone table. Nothing happens for an empty code; a code with no Apcode row leaves
    ''' the fields unchanged.
    ''' </summary>
    Private Sub ShowApcode(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        Dim mSql As String

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mSql = ""
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds parameters by position through "?", so the "@Apcode" name matters only
            ' to the SQL Server and MySQL providers.
            mSql = "Select * From Apcode Where Apcode=" & If(myDatabasetype = 0, "?", "@Apcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Apcode"
                mParam.Value = SeekCode
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            ' HasRows reports whether the query returned anything, whatever Read found, so this
            ' one Read only positions the reader on the first supplier row for the Item calls.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtApcode.Text = mySqldr.Item("Apcode")
                TxtAptitle.Text = mySqldr.Item("Aptitle")
                TxtApname.Text = mySqldr.Item("Apname")
                TxtApaddr1.Text = mySqldr.Item("Apaddr1")
                TxtApaddr2.Text = mySqldr.Item("Apaddr2")

                ' The first reader must be closed before the same connection and command run the
                ' phone query.
                mySqldr.Close()
                mSql = "Select * From Apphone Where Apcode=" & If(myDatabasetype = 0, "?", "@Apcode")

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Parameters.Clear()
                    Dim mParam As Object = .CreateParameter()
                    mParam.ParameterName = "@Apcode"
                    mParam.Value = SeekCode
                    .Parameters.Add(mParam)
                    mySqldr = .ExecuteReader
                End With
                Dim mStrFaxNo As String = ""
                Dim mStrTelNo As String = ""
                Dim mTelCount As Integer = 0
                Dim mFaxCount As Integer = 0
                While (mySqldr.Read())
                    ' Types other than 1 (mobile) and 4 are gathered as telephone numbers. Type 4
                    ' is handled below as fax.
                    If mySqldr.Item("Apphonetype") <> "1" And mySqldr.Item("Apphonetype") <> "4" Then
                        mTelCount = mTelCount + 1
                        ' Only the first two numbers of each kind are kept. Each one gets a
                        ' leading comma and, if it has one, a "-extension" suffix.
                        If mTelCount < 3 Then
                            mStrTelNo = mStrTelNo & "," + mySqldr.Item("Apphoneno")
                            If Not mySqldr.Item("Apphoneext").ToString.Length = 0 Then
                                mStrTelNo = mStrTelNo & "-" & mySqldr.Item("Apphoneext")
                            End If
                        End If
                    End If
                    If mySqldr.Item("Apphonetype") = "4" Then
                        mFaxCount = mFaxCount + 1
                        If mFaxCount < 3 Then
                            mStrFaxNo = mStrFaxNo & "," + mySqldr.Item("Apphoneno")
                            If Not mySqldr.Item("Apphoneext").ToString.Length = 0 Then
                                mStrFaxNo = mStrFaxNo & "-" & mySqldr.Item("Apphoneext")
                            End If
                        End If
                    End If
                End While
                If mStrTelNo.ToString.Length > 0 Then
                    ' Mid from position 2 drops the leading comma; e.g. ",021234567-12,029998888"
                    ' becomes "021234567-12,029998888". A length past the end just returns the
                    ' rest.
                    TxtAptel.Text = Mid(mStrTelNo, 2, mStrTelNo.ToString.Length)
                Else
                    TxtAptel.Text = ""
                End If

                If mStrFaxNo.ToString.Length > 0 Then
                    TxtApfax.Text = Mid(mStrFaxNo, 2, mStrFaxNo.ToString.Length)
                Else
                    TxtApfax.Text = ""
                End If
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the edited column's name. When mChkLoop is False the event is ignored, which
    ''' is how the code's own cell writes avoid re-running these checks.
    ''' </summary>
    Private Sub GridView_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        'e.Column - information about the column where the cell value has changed, e.Value - the new cell value.
        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "Toolcode" Then
            ' A cleared cell comes in as Nothing or DBNull and is turned into an empty string, so
            ' CStr never sees a null. A lone "-" is not looked up.
            Dim mToolcode As String = If(e.Value Is Nothing OrElse IsDBNull(e.Value), "", CStr(e.Value))
            If Not Trim(mToolcode) = "-" Then
                ShowToolcode(mToolcode)
            End If
        End If

        If e.Column.Name = "Quan" Then

            ' Rows flagged "Y" in Toolsntype are tracked by serial number, so their quantity is
            ' forced back to 1 after a warning.
            If GridView.GetFocusedRowCellValue("Toolsntype") = "Y" Then
                If CDec(GridView.GetFocusedRowCellValue("Quan")) > 1 Then
                    MessageBox.Show(mChkSNquan, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
                    Me.KeyPreview = False
                    Exit Sub
                End If
            End If
            Dim mTcut As Decimal = GridView.GetFocusedRowCellValue("Toolcut")
            Dim mQuan As Decimal = GridView.GetFocusedRowCellValue("Quan")
            ' The added stock quantity is the entered quantity times the Toolcut factor; e.g. 3 ×
            ' 12 gives 36.
            Dim mAddquan As Decimal = mQuan * mTcut

            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), mAddquan)
            Calcalatecost()
        End If

        If e.Column.Name = "Cost" Then
            Calcalatecost()
        End If

        If e.Column.Name = "SN" Then
            ' The duplicate check runs within the grid before the database stock check.
            CheckDup()
            CheckSeries()
        End If

        If e.Column.Name = "Locationmain" Then

            Dim mLocationCode As String = e.Value
            ShowLocationcode(mLocationCode)

        End If


    End Sub

    ''' <summary>
    ''' Warns and clears the SN cell when myModule.LocateRowByMultipleValues, searching from row 0,
    ''' returns a non-negative position for the focused row's tool code, location and serial. An
    ''' empty serial is never checked.
    ''' </summary>
    Private Sub CheckDup()
        If mChkLoop = False Then Exit Sub
        Dim mRow As Integer = GridView.FocusedRowHandle
        Dim mTemp As String

        Dim mColCol As DevExpress.XtraGrid.Columns.GridColumn() = {Toolcode, Locationmain, SN}

        Dim mLocationac As String = GridView.GetFocusedRowCellValue("Locationmain")
        Dim mSN As String = GridView.GetFocusedRowCellValue("SN")
        Dim mToolcode As String = GridView.GetFocusedRowCellValue("Toolcode")
        Dim mColval As Object() = {mToolcode, mLocationac, mSN}
        Dim position As Integer = myModule.LocateRowByMultipleValues(GridView, mColCol, mColval, 0)
        If GridView.GetFocusedRowCellValue("SN") <> "" Then

            If position < 0 Then
                mTemp = "Not Found"
            Else
                mTemp = position
            End If

            If Not mTemp = "Not Found" Then

                MessageBox.Show(mChkSN, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GridView.FocusedRowHandle = mRow
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            End If
        End If
        Me.KeyPreview = False
        mChkLoop = True
    End Sub

    Private Sub CheckSeries()
        ' Clearing the flag before any cell write keeps the SN reset below from starting CheckDup
        ' and CheckSeries again through the grid handler.
        mChkLoop = False
        ' These locals hide the form-level connection and command, so this check gets its own
        ' pair; the reader is still the shared mySqldr.
        Dim myCmd, myConn As Object
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mToolcode As Object
        Dim mSN As String

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mChkLoop = False
            Dim mChkseries As Object = GridView.GetFocusedRowCellValue("Toolsntype")
            If mChkseries = "Y" Then
                mToolcode = GridView.GetFocusedRowCellValue("Toolcode")
                mSN = GridView.GetFocusedRowCellValue("SN")
                ' Parameters are added in the same order as the placeholders, Toolcode then SN,
                ' because OleDb matches "?" by position.
                Dim mSql As String = "Select   *  From ToolcodeSN Where  Toolcode=" & If(myDatabasetype = 0, "?", "@Toolcode")
                mSql = mSql & " And SN=" & If(myDatabasetype = 0, "?", "@SN")
                mSql = mSql & " Order by Toolcode"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    Dim mParamToolcode As Object = .CreateParameter()
                    mParamToolcode.ParameterName = "@Toolcode"
                    ' Appending "" turns a Nothing cell value into an empty string before it is
                    ' bound.
                    mParamToolcode.Value = mToolcode & ""
                    .Parameters.Add(mParamToolcode)
                    Dim mParamSN As Object = .CreateParameter()
                    mParamSN.ParameterName = "@SN"
                    mParamSN.Value = mSN & ""
                    .Parameters.Add(mParamSN)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()

                ' Any matching ToolcodeSN row means this serial is already recorded for the tool,
                ' so the entry is rejected.
                If mySqldr.HasRows = True Then
                    MessageBox.Show(mChkSNStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                    mySqldr.Close()
                    Me.KeyPreview = False
                Else
                    mySqldr.Close()

                End If

            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        ' Placed after Try/Catch, so the flag is set back to True even when the query fails.
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Recomputes the focused row's Addquan and Sumcost and copies the grid's cost total to
    ''' TxtTotalcost. A blank Quan, Cost or Toolcut fails the Decimal conversion and ends in the
    ''' message box.
    ''' </summary>
    Private Sub Calcalatecost()
        Dim mSumcost As Decimal
        Dim mAddquan As Decimal
        Try
            Dim mQuan As Decimal = GridView.GetFocusedRowCellValue("Quan")
            Dim mCost As Decimal = GridView.GetFocusedRowCellValue("Cost")
            Dim mToolcut As Decimal = GridView.GetFocusedRowCellValue("Toolcut")
            mAddquan = mQuan * mToolcut
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), mAddquan)
            ' Line cost is quantity times unit cost; e.g. 2 × 150.50 gives 301.00.
            mSumcost = mQuan * mCost
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), mSumcost)
            ' The footer summary is refreshed first so SummaryValue already includes the new
            ' Sumcost.
            GridView.UpdateTotalSummary()
            TxtTotalcost.Value = Sumcost.SummaryItem.SummaryValue
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub


    ''' <summary>
    ''' Opens the tool search dialog modally; the chosen code comes back through
    ''' myFormParameterStrA, and an empty value means nothing was picked.
    ''' </summary>
    Private Sub RpToolcode_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpToolcode.ButtonClick

        Dim frm As New Frm_seektoolcode
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then
            ShowToolcode(myFormParameterStrA)
            ' The code is loaded directly by ShowToolcode, so the flag is off while the cell is
            ' written to stop the grid handler from loading it a second time.
            mChkLoop = False
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), myFormParameterStrA)

            mChkLoop = True
        End If

    End Sub
End Class

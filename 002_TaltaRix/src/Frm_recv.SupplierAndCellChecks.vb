' Fills the supplier fields on a receiving form from the Apcode and Apphone tables, and reacts to
' edits in the item grid by recomputing derived cells and then rerunning the line and tax
' calculations. Provider objects are chosen by myDatabasetype: 0 for OleDb, 1 for SQL Server, 2
' for MySQL. Serial-number edits run a check against the grid's own rows and then a check against
' the StcodeSN table. The form-level flag mChkLoop works as a gate: the cell handler and CheckDup
' return at once while it is False, and CheckSeries holds it False while it writes to the grid.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Views.Base
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns Nothing or DBNull into an empty string, then escapes the text so it can sit inside a
    ''' single-quoted SQL literal. For MySQL, backslashes are doubled first because MySQL reads them
    ''' as escapes in string literals. Quotes are then doubled, so O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Dim text As String = ""
        If value IsNot Nothing AndAlso Not IsDBNull(value) Then text = value.ToString()
        If myDatabasetype = 2 Then text = text.Replace("\", "\\")
        Return text.Replace("'", "''")
    End Function

    ''' <summary>
    ''' An empty code returns before any connection is made. The supplier is looked up first. On a
    ''' hit, its phone rows are read on the same connection, and the phone and fax text boxes are
    ''' filled. On a miss, every supplier field keeps its current text.
    ''' </summary>
    Private Sub ShowApcode(ByVal SeekCode As String)
        Dim mySQL As String
        Dim ds As DataSet
        Dim i As Integer
        Dim Apphone, Apfax As String
        Dim num As Integer
        Dim Apfaxnum As Integer

        If SeekCode.Length = 0 Then Exit Sub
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
        mySQL = ""
        Apphone = ""
        Apfax = ""

        Try

            With myConn
                ' ConnectionString can only be set while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQL = "Select * From Apcode Where Apcode='" & SqlText(SeekCode) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching supplier row is read. HasRows tells a hit from a miss.
            mySqldr.Read()

            If mySqldr.HasRows = True Then

                TxtApcode.Text = mySqldr("Apcode")
                TxtAptitle.Text = mySqldr("Aptitle")

                TxtApname.Text = mySqldr("Apname")
                TxtApaddr1.Text = mySqldr("Apaddr1")
                TxtApaddr2.Text = mySqldr("Apaddr2")

                ' The first reader is closed before the second command runs on the same
                ' connection.
                mySqldr.Close()

                mySQL = "Select * From Apphone Where Apcode='" & SqlText(SeekCode) & "'"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                Apfax = ""
                Apphone = ""
                num = 0
                Apfaxnum = 0
                ' Rows are taken in reader order. Type "4" is a fax, type "1" is skipped by both
                ' tests, and any other type counts as a phone. Only the first two of each kind are
                ' kept. For example, phones 111 with ext 5, then 222, then 333 give ",111-5,222",
                ' and 333 is dropped.
                Do While mySqldr.Read()
                    If mySqldr("Apphonetype") <> "1" And mySqldr("Apphonetype") <> "4" Then
                        num = num + 1
                        If num < 3 Then
                            Apphone = Apphone & "," + mySqldr("Apphoneno")
                            If mySqldr("Apphoneext").ToString.Length <> 0 Then
                                Apphone = Apphone & "-" & mySqldr("Apphoneext")
                            End If
                        End If
                    End If
                    If mySqldr("Apphonetype") = "4" Then
                        Apfaxnum = Apfaxnum + 1
                        If Apfaxnum < 3 Then
                            Apfax = Apfax & "," + mySqldr("Apphoneno")
                            If mySqldr("Apphoneext").ToString.Length <> 0 Then
                                Apfax = Apfax & "-" & mySqldr("Apphoneext")
                            End If
                        End If
                    End If
                Loop

                ' Mid from position 2 drops the leading comma, for example ",111-5,222" becomes
                ' "111-5,222". If there are no phone rows, TxtAptel is cleared.
                If Apphone.ToString.Length > 0 Then
                    TxtAptel.Text = Mid(Apphone, 2, Apphone.ToString.Length)
                Else
                    TxtAptel.Text = ""
                End If

                If Apfax.ToString.Length > 0 Then
                    TxtApfax.Text = Mid(Apfax, 2, Apfax.ToString.Length)
                    myConn.Close()
                Else
                    TxtApfax.Text = ""
                End If
                mySqldr.Close()
            End If

            ' Closes the reader and connection on the not-found path as well, where the first
            ' reader is still open.
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            ' Any fields filled before the error keep their new values.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each edited column updates its dependent cells, then runs Caldataitem and CalTax in that
    ''' order. Writes made here through SetFocusedRowCellValue raise this event again for the
    ''' written column.
    ''' </summary>
    Private Sub GridView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged

        Dim TmpCode As String
        Dim Stcut, Addquan, Quan As Decimal
        Dim Reduceitempercent, Sumcost, Reduceitem As Decimal

        ' While CheckSeries holds mChkLoop False, the cell writes it makes are ignored here.
        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "Stcode" Then
            TmpCode = If(e.Value Is Nothing OrElse IsDBNull(e.Value), "", CStr(e.Value))
            ' A code of "-" (spaces trimmed) triggers no lookup or recalculation.
            If Trim(TmpCode) <> "-" Then
                ShowStcode(TmpCode, 1)
                CalculateCost()
                Caldataitem()

                '--------- Calculate Tax Cut ---------
                CalTax()
            End If
        End If

        If e.Column.Name = "Quan" Then


            ' A serial-tracked item (SNtype "Y") may only have quantity 1. Writing 1 into Quan
            ' raises this event again. That nested pass sees 1, so it recomputes Addquan and the
            ' totals. This pass then only reruns CalTax and leaves.
            If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                If CDec(GridView.GetFocusedRowCellValue("Quan")) > 1 Then
                    MessageBox.Show(mChkSNCount, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
                    '--------- Calculate Tax Cut ---------
                    CalTax()
                    KeyPreview = False
                    Exit Sub
                End If

            End If

            Stcut = GridView.GetFocusedRowCellValue("Stcut")
            Quan = GridView.GetFocusedRowCellValue("Quan")
            ' For example, Quan 3 with Stcut 12 gives Addquan 36.
            Addquan = Quan * Stcut
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), Addquan)
            Caldataitem()

            '--------- Calculate Tax Cut ---------
            CalTax()
        End If

        If e.Column.Name = "Cost" Then
            Caldataitem()
            '--------- Calculate Tax Cut ---------
            CalTax()
        End If

        If e.Column.Name = "Reduceitempercent" Then
            Reduceitempercent = GridView.GetFocusedRowCellValue("Reduceitempercent")
            Sumcost = GridView.GetFocusedRowCellValue("Sumcost")
            ' For example, Sumcost 2500 at 10 percent gives Reduceitem 250. Writing Reduceitem
            ' also raises the Reduceitem branch below, so the totals run once more.
            Reduceitem = Sumcost * Reduceitempercent / 100
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), Reduceitem)
            Caldataitem()
            '--------- Calculate Tax Cut ---------
            CalTax()
        End If


        If e.Column.Name = "Reduceitem" Then
            Caldataitem()
            '--------- Calculate Tax Cut ---------
            CalTax()
        End If

        ' Serial or location changes are checked against the other grid rows first, then against
        ' the stored serials.
        If e.Column.Name = "SN" Then
            CheckDup()
            CheckSeries()
        End If

        If e.Column.Name = "Locationmain" Then
            CheckDup()
            CheckSeries()
        End If
    End Sub

    ''' <summary>
    ''' Looks for a grid row matching the focused row's Stcode, Locationmain and SN. If one is
    ''' found, it warns and blanks the serial. No check is made while SN is empty.
    ''' </summary>
    Private Sub CheckDup()
        Dim mcolumn() As DevExpress.XtraGrid.Columns.GridColumn
        Dim foundRowIndex, foundRowIndex2 As String
        Dim mseektext, msn, mlocation As String
        Dim findIndex, mfocus, i As Integer
        Dim colValues() As Object
        If mChkLoop = False Then Exit Sub

        mfocus = GridView.FocusedRowHandle
        i = GridView.RowCount

        ' The column and value arrays are parallel: column i is matched against value i.
        ReDim mcolumn(2)
        mcolumn(0) = Stcode
        mcolumn(1) = Locationmain
        mcolumn(2) = SN
        mlocation = GridView.GetFocusedRowCellValue("Locationmain")
        msn = GridView.GetFocusedRowCellValue("SN")
        mseektext = GridView.GetFocusedRowCellValue("Stcode")

        ReDim colValues(2)
        colValues(0) = mseektext
        colValues(1) = mlocation
        colValues(2) = msn

        ' The search starts from row 0. A result below zero means no match.
        findIndex = LocateRowByMultipleValues(GridView, mcolumn, colValues, 0)
        If GridView.GetFocusedRowCellValue("SN") <> "" Then
            If findIndex < 0 Then
                foundRowIndex = "Not Found"
                foundRowIndex2 = mfocus
            Else
                foundRowIndex = findIndex
                foundRowIndex2 = mfocus
            End If

            If foundRowIndex <> "Not Found" Then
                MessageBox.Show(mSNDup, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Focus is put back on the edited row, so the blanking write below hits that row.
                GridView.FocusedRowHandle = mfocus
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            End If
        End If
        KeyPreview = False
        ' mChkLoop is left True on every path.
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Looks for the focused row's serial in StcodeSN under the same stock code, location, layer,
    ''' box and channel. Only serial-tracked rows are checked. It uses its own connection, so myConn
    ''' is not touched, but it shares the form-level reader mySqldr.
    ''' </summary>
    Private Sub CheckSeries()
        Dim mySubConn, mySubCmd As Object
        Select Case myDatabasetype
            Case 0
                mySubConn = New OleDbConnection
                mySubCmd = New OleDbCommand
            Case 1
                mySubConn = New SqlConnection
                mySubCmd = New SqlCommand
            Case 2
                mySubConn = New MySqlConnection
                mySubCmd = New MySqlCommand
        End Select

        Dim msntype, mstcode As Object
        Dim mChannel, mBox, mLayer, mlocation, msn As String
        Dim shSQL As String
        Try

            With mySubConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' mChkLoop is cleared before any grid write. This keeps the SN blanking below from
            ' re-entering CellValueChanged.
            mChkLoop = False
            msntype = GridView.GetFocusedRowCellValue("SNtype")
            If msntype = "Y" Then
                mstcode = GridView.GetFocusedRowCellValue("Stcode")
                msn = GridView.GetFocusedRowCellValue("SN")
                mlocation = GridView.GetFocusedRowCellValue("Locationmain")
                mLayer = GridView.GetFocusedRowCellValue("Layer")
                mBox = GridView.GetFocusedRowCellValue("Box")
                mChannel = GridView.GetFocusedRowCellValue("Channel")

                shSQL = "Select   *  From StcodeSN Where " & _
                        " Stcode='" & SqlText(mstcode) & "'"
                shSQL = shSQL & " And SN='" & SqlText(msn) & "'"
                ' All six fields must match. Any returned row means this serial is already
                ' recorded at that exact location, layer, box and channel.
                shSQL = shSQL & " And Locationcode='" & SqlText(mlocation) & "' And SNLayer='" & SqlText(mLayer) & "' And SNBox = '" & SqlText(mBox) & "' And SNChannel = '" & SqlText(mChannel) & "' "
                shSQL = shSQL & " Order by Stcode"

                With mySubCmd
                    .CommandType = CommandType.Text
                    .CommandText = shSQL
                    .Connection = mySubConn
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    MessageBox.Show(mSNSDup, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                    mySqldr.Close()

                    KeyPreview = False
                Else
                    mySqldr.Close()
                End If
            End If
            ' A row that is not serial-tracked only opens and closes the connection.
            mySubConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mySubConn.Close()
        End Try

        ' mChkLoop is set back outside the Try, so it is restored after an error too.
        mChkLoop = True
    End Sub


    ''' <summary>
    ''' Recomputes the overall discount from the percentage before the tax pass. For example, a
    ''' total of 2000 at 5 percent gives 100.
    ''' </summary>
    Private Sub TxtReducepercent_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtReducepercent.Leave
        TxtTotalreduce.Value = (TxtTotalamount.Value * TxtReducepercent.Value) / 100
        CalTax()
    End Sub

    ''' <summary>
    ''' Leaving the tax rate reruns the tax calculation with the new rate.
    ''' </summary>
    Private Sub TxtTaxrate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTaxrate.Leave
        CalTax()
    End Sub

    ''' <summary>
    ''' A discount typed directly is kept as entered. Only the tax pass is rerun.
    ''' </summary>
    Private Sub TxtTotalreduce_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        CalTax()
    End Sub

End Class

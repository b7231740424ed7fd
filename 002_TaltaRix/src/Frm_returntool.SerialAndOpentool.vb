' Fills and checks the rows of a tool-return grid from the database. Choosing a borrowing document
' in the seek dialog, or leaving the reference box, calls ShowOpentool. It loads the document
' header into the text boxes, binds the in-stock detail lines to the grid and lowers each line's
' quantities by what View_opentool reports as already returned. ShowToolSN looks up a serial
' number for the focused row's tool and fills in that row's SN and location. The queries share
' myConn, myCmd and mySqldr and take placeholders from SqlParamName, and mChkLoop is held False
' while a lookup or check runs, which makes CheckDup return at once.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Frm_returntool
    Inherits System.Windows.Forms.Form

    Private Function SqlParamName(ByVal index As Integer) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@p" & CStr(index)
    End Function

    ''' <summary>
    ''' Looks up SeekCode as an active serial (SNStatus 'Y') of the focused row's tool. If found, it
    ''' writes the SN and location into that row; if not, it blanks both cells. An empty code leaves
    ''' the row untouched.
    ''' </summary>
    Private Sub ShowToolSN(ByVal SeekCode As String)
        Dim strsql As String
        Dim drOleDb As OleDbDataReader
        Dim drSql As SqlDataReader
        Dim drMySql As MySqlDataReader
        Dim Toolcodeselect As String
        Dim Findrow As Integer
        If SeekCode.Length = 0 Then Exit Sub
        ' A new connection and command of the configured provider are made on every call, so no
        ' earlier connection state carries into this lookup.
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
        ' CheckDup returns immediately while this is False, and the Finally block sets it back to
        ' True even when the query fails.
        mChkLoop = False
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            Toolcodeselect = CStr(GridView.GetFocusedRowCellValue("Toolcode"))

            strsql = "Select  *  From View_toolsn  WHERE "
            strsql = strsql & " Toolcode =" & SqlParamName(0)
            strsql = strsql & " And SN =" & SqlParamName(1)
            strsql = strsql & " And SNStatus='Y'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strsql
                .Connection = myConn
                .Parameters.Clear()
                ' A missing tool code (CStr of Nothing) is sent as an empty string instead of
                ' Nothing. Toolcode is added before SN to keep the positional order OleDb needs.
                .Parameters.AddWithValue("@p0", If(Toolcodeselect, ""))
                .Parameters.AddWithValue("@p1", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read, and HasRows then separates found from not
            ' found.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr("SN"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr("Locationcode"))
            Else
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
            End If
            Call CalTempall()
            Call CalcalateCost()
            mySqldr.Close()

            myConn.Close()
        Catch ex As System.Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub
    ''' <summary>
    ''' Checks the focused row's tool, location and serial against LocateRowByMultipleValues, which
    ''' searches from row 0; a negative result counts as not found. Nothing is checked while
    ''' mChkLoop is False or the SN cell is empty.
    ''' </summary>
    Private Sub CheckDup()
        Dim dupRowIndex As String
        Dim dupMessage As String
        Dim foundRowIndex As Integer
        Dim mLocation As String
        Dim mSN As String
        Dim mToolcode As String
        Dim CurrentRow As Integer
        Dim CountRow As Integer
        ' The three key columns pair position by position with ArrValues below.
        Dim ArrColumnsnameall(2) As GridColumn
        Dim ArrValues(2) As Object
        If mChkLoop = False Then Exit Sub
        CurrentRow = GridView.FocusedRowHandle
        CountRow = GridView.RowCount

        ArrColumnsnameall(0) = Toolcode
        ArrColumnsnameall(1) = Locationmain
        ArrColumnsnameall(2) = SN

        mLocation = CStr(GridView.GetFocusedRowCellValue("Locationmain"))
        mSN = CStr(GridView.GetFocusedRowCellValue("SN"))
        mToolcode = CStr(GridView.GetFocusedRowCellValue("Toolcode"))

        ArrValues(0) = mToolcode
        ArrValues(1) = mLocation
        ArrValues(2) = mSN

        foundRowIndex = LocateRowByMultipleValues(GridView, ArrColumnsnameall, ArrValues, 0)
        'ตรวจสอบ
        If GridView.GetFocusedRowCellValue("SN") <> "" Then
            If foundRowIndex < 0 Then ' NOT FOUND
                dupMessage = "Not Found"
                dupRowIndex = CStr(CurrentRow)

            Else  ' FOUND
                dupMessage = CStr(foundRowIndex)
                dupRowIndex = CStr(CurrentRow)
            End If

            ' Only the found branch acts: it refocuses the row being edited and clears its serial,
            ' so the flagged serial does not remain on that line.
            If dupMessage = "Not Found" Then
            Else

                MessageBox.Show(mSNDup, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GridView.FocusedRowHandle = CurrentRow
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            End If
        End If
        KeyPreview = False
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Returns True after a warning when LocateDupData reports a duplicate in the SN column, and
    ''' False for an empty grid without searching. mChkLoop is False only during the search and is
    ''' restored on both return paths.
    ''' </summary>
    Private Function CheckDupSN() As Boolean
        Dim mSN As String
        Dim CurrentRow As Integer
        Dim CountRow As Integer
        Dim ArrColumnsnameall(0) As GridColumn
        Dim ArrValues(0) As Object

        If GridView.RowCount = 0 Then
            CheckDupSN = False
            Exit Function
        End If
        mChkLoop = False
        CurrentRow = GridView.FocusedRowHandle
        CountRow = GridView.RowCount
        ArrColumnsnameall(0) = SN
        mSN = CStr(GridView.GetFocusedRowCellValue("SN"))

        ArrValues(0) = mSN
        If LocateDupData(GridView, ArrColumnsnameall) = True Then
            MessageBox.Show(mSNDup, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mChkLoop = True
            Return True

        End If
        mChkLoop = True
        Return False
    End Function

    ''' <summary>
    ''' Shows the open-tool search dialog modally, labelled with this form's name, and then loads
    ''' the document code left in myFormParameterStrA. ShowOpentool ignores an empty code.
    ''' </summary>
    Private Sub BtnSeekopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekopen.Click
        Dim Frm As New Frm_seekopentool
        With Frm
            .Location = New Point(129, 101)
            .LabelForm.Text = Me.Name
            .ShowDialog(Me)
        End With
        ShowOpentool(myModule.myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Loads borrowing document SeekCode. Its header fields fill the person and reference boxes,
    ''' and its detail lines with Stockstatus 'Y', ordered by Item, become the grid's new data
    ''' source.
    ''' </summary>
    Private Sub ShowOpentool(ByVal SeekCode As String)
        Dim ds As DataSet
        Dim strsql As String
        Dim drOleDb As OleDbDataReader
        Dim drSql As SqlDataReader
        Dim drMySql As MySqlDataReader
        Dim tmpQuan As Decimal
        Dim tmpAddquan As Decimal
        Dim tmpPquan As Decimal
        Dim tmpPAddquan As Decimal
        Dim tmpCost As Decimal
        Dim tmpSumcost As Decimal
        Dim Findrow As Integer
        Dim Item As Integer
        Dim Toolcodeselect As String
        Dim X As Integer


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
        strsql = ""
        mChkLoop = False
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            strsql = "Select * From Opentoolhead Where Docno=" & SqlParamName(0)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strsql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@p0", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtRefdoc.Text = mySqldr("Docno")
                TxtPersoncode.Text = mySqldr("Personcode")
                TxtPersontitle.Text = mySqldr("Persontitle")
                TxtPersonname.Text = mySqldr("Personname")
                ' The reader is closed here because the adapter runs its detail query on the same
                ' connection.
                mySqldr.Close()
                strsql = "Select * From Opentooldetail Where Docno=" & SqlParamName(0) & " And Stockstatus='Y' Order By Item"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(strsql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strsql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strsql, myConn)
                End Select
                ' This query has a single parameter, so the name only matters to the named
                ' providers.
                myAdapter.SelectCommand.Parameters.AddWithValue("@p0", SeekCode)

                ds = New DataSet
                myAdapter.Fill(ds, "Opentooldetail")
                With GridControl
                    .DataSource = ds.Tables("Opentooldetail")
                End With
            End If
            mySqldr.Close()
            ' The loop walks the grid by moving the focus, because every read and write below
            ' works on the focused row. The upper bound of the For loop is evaluated once, when
            ' the loop starts.
            GridView.MoveFirst()
            If GridView.RowCount > 0 Then

                Item = 0
                Toolcodeselect = ""

                For X = 0 To GridView.RowCount - 1
                    tmpPquan = 0
                    tmpPAddquan = 0
                    Item = CInt(GridView.GetFocusedRowCellValue("Item"))
                    Toolcodeselect = CStr(GridView.GetFocusedRowCellValue("Toolcode"))

                    ' Item goes into the SQL text directly as an integer, so only Docno and
                    ' Toolcode are parameters, and for OleDb they are added in placeholder order.
                    strsql = "Select * From View_opentool " & _
                             " Where Docno=" & SqlParamName(0) & " And Stockstatus='Y' And Item=" & CStr(Item) & " "
                    strsql = strsql & "And Toolcode=" & SqlParamName(1) & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strsql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@p0", SeekCode)
                        .Parameters.AddWithValue("@p1", If(Toolcodeselect, ""))
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    ' When returns exist, the remaining quantities are the loaded ones minus those
                    ' returned, and Sumcost is recomputed from them. For example, Quan 10,
                    ' Returnquan 3 and Cost 25 become Quan 7 and Sumcost 175. Lines without a
                    ' match keep their loaded values.
                    If mySqldr.HasRows = True Then
                        tmpPquan = mySqldr("Returnquan")
                        tmpPAddquan = mySqldr("Addquan")
                        tmpQuan = GridView.GetFocusedRowCellValue("Quan")
                        tmpAddquan = GridView.GetFocusedRowCellValue("Addquan")
                        tmpCost = GridView.GetFocusedRowCellValue("Cost")
                        tmpSumcost = GridView.GetFocusedRowCellValue("Sumcost")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), tmpQuan - tmpPquan)
                        GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), tmpAddquan - tmpPAddquan)
                        GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), tmpCost)
                        GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), tmpCost * (tmpQuan - tmpPquan))

                    End If
                    mySqldr.Close()
                    GridView.MoveNext()
                Next
            End If

            Call CalcalateCost()
            myConn.Close()
        Catch ex As System.Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the document whenever focus leaves a non-empty reference box, including a code typed
    ''' by hand. ShowOpentool also rewrites this box with the Docno it finds.
    ''' </summary>
    Private Sub TxtRefdoc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRefdoc.Leave
        If TxtRefdoc.Text.Length > 0 Then
            ShowOpentool(TxtRefdoc.Text)
        End If
    End Sub

End Class

' Fills the focused grid row's location and serial-number cells from database views, working
' against OLE DB, SQL Server or MySQL according to myDatabasetype. ShowLocationfirst and
' ShowToolSN each build a fresh connection and command for that provider, add parameters through
' AddSqlParam, and copy the first matching record into the Locationmain and SN cells, blanking
' both when nothing matches. RpSN_ButtonClick opens a serial picker and passes its result, read
' from myFormParameterStrA, to ShowToolSN. mChkLoop is False while these routines run and is reset
' in Finally, and CheckDupSN reports a repeated SN.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Partial Public Class Frm_opentool
    Inherits System.Windows.Forms.Form

    Private Function AddSqlParam(ByVal mName As String, ByVal mValue As Object) As String
        Dim mParam As Object = myCmd.CreateParameter()
        mParam.ParameterName = "@" & mName
        mParam.Value = mValue & ""
        myCmd.Parameters.Add(mParam)
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function

    Private Sub ShowLocationfirst(ByVal SeekCode As String)
        ' An empty code returns at once and leaves the grid cells unchanged.
        If SeekCode.Length = 0 Then Exit Sub

        mChkLoop = False

        '---------Check Connection Type---------
        Select Case myDatabasetype
            ' Connection and command must come from the same provider, because AddSqlParam creates
            ' its parameters from myCmd.
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mToolcode As String = ""
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mToolcode = GridView.GetFocusedRowCellValue("Toolcode")

            ' Toolcode is added before Locationcode, matching their order in the text, which OLE
            ' DB's positional binding depends on.
            mSql = "Select * From View_toollocation  Where Toolcode =" & AddSqlParam("Toolcode", mToolcode) & " "
            mSql &= "And Locationcode =" & AddSqlParam("Locationcode", SeekCode) & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first record is read; HasRows decides whether a match exists.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                ' For a serial-tracked tool ("Y"), the first active SN at that location, in SN
                ' order, is taken. For example, active SNs B2 and A7 give A7. If none is active,
                ' the location is cleared as well.
                If mySqldr.Item("Toolsntype") = "Y" Then
                    ' The previous Toolcode and Locationcode parameters are removed; otherwise
                    ' they would stay ahead of the new ones and shift positional binding.
                    myCmd.Parameters.Clear()
                    ' Values are taken from the open reader here, before it is closed below. It
                    ' must be closed before the next ExecuteReader on the same connection.
                    mSql = "Select  *  From View_toolsn  WHERE  " & " Toolcode=" & AddSqlParam("Toolcode", mySqldr.Item("Toolcode")) & " " & " And Locationcode=" & AddSqlParam("Locationcode", mySqldr.Item("Locationcode")) & " "
                    mSql = mSql & " And SNStatus='Y'"
                    mSql &= " Order by SN"
                    mySqldr.Close()
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                    Else
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                    End If
                End If
            Else
                ' No record for this tool and location clears both cells.
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch Ex As Exception
            ' The Finally block still runs after this Exit Sub, so mChkLoop is restored on failure
            ' too.
            MessageBox.Show(mErrorMsg & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        Finally
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' The dialog returns its choice through myFormParameterStrA. An empty result makes ShowToolSN
    ''' return without changing the row.
    ''' </summary>
    Private Sub RpSN_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpSN.ButtonClick

        Dim mfrmOpentoolseek As New Frm_seektoolSN

        mfrmOpentoolseek.Location = New Point(129, 101)
        mfrmOpentoolseek.TxtToolcode.Text = GridView.GetFocusedRowCellValue("Toolcode")
        mfrmOpentoolseek.TxtTooldes.Text = GridView.GetFocusedRowCellValue("Tooldes")
        mfrmOpentoolseek.ShowDialog(Me)

        Call ShowToolSN(myFormParameterStrA)

    End Sub

    Private Sub ShowToolSN(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub

        mChkLoop = False

        '---------Check Connection Type---------
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mToolcode As String = ""
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mToolcode = GridView.GetFocusedRowCellValue("Toolcode")

            ' Looks up by serial instead of location, again only where SNStatus is 'Y', and takes
            ' the location from the serial's record.
            mSql = "Select  *  From View_toolsn  WHERE "
            mSql &= " Toolcode =" & AddSqlParam("Toolcode", mToolcode)
            mSql &= " And SN =" & AddSqlParam("SN", SeekCode)
            mSql = mSql & " And SNStatus='Y'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
            Else
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
            End If
            mySqldr.Close()

            ' Runs after both cells are updated and the reader is closed, while the connection is
            ' still open.
            Call CalTempall()

            myConn.Close()
        Catch Ex As Exception
            MessageBox.Show(mErrorMsg & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        Finally
            mChkLoop = True
        End Try
    End Sub


    ''' <summary>
    ''' An empty grid returns False with no message. Otherwise it returns True and warns when
    ''' LocateDupData reports a duplicate in the SN column.
    ''' </summary>
    Private Function CheckDupSN() As Boolean

        If GridView.RowCount = 0 Then Return False

        mChkLoop = False

        Dim mRowNow As Integer

        mRowNow = GridView.FocusedRowHandle

        Dim mRowcheck As Integer

        mRowcheck = GridView.RowCount

        ' SN here is the grid column, and it is the only column checked for duplicates.
        Dim FieldLocate As DevExpress.XtraGrid.Columns.GridColumn() = {SN}
        Dim mFindvalue As String = GridView.GetFocusedRowCellValue("SN")
        Dim mLocatedvalue() As Object = {mFindvalue}

        If LocateDupData(GridView, FieldLocate) = True Then

            MessageBox.Show(mChkSNDup, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            mChkLoop = True
            Return True

        Else
            mChkLoop = True
            Return False
        End If


    End Function
End Class

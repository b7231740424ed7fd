' Fills the Locationmain and SN cells of the focused grid row from a location code. It looks the
' tool up in View_toollocation and, for tools tracked by serial number, takes the first active
' serial from View_toolsn. ShowLocationcode and ShowLocationfirst run the same steps. Both pick
' provider classes from myDatabasetype, share the form-level myConn, myCmd and mySqldr, and hold
' mChkLoop False while running, setting it True again in Finally. RpSN_ButtonClick opens the
' serial search dialog for the focused tool, then hands myFormParameterStrA to ShowToolSN.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class Frm_returntool
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up SeekCode as a location of the focused row's tool. A match writes it to
    ''' Locationmain, and for serial-tracked tools also fills SN. No match, or no active serial,
    ''' blanks both cells.
    ''' </summary>
    Private Sub ShowLocationcode(ByVal SeekCode As String)
        Dim mToolcode As String
        Dim mSql As String
        Dim myOleDbDataReader As OleDb.OleDbDataReader
        Dim myMssqlDataReader As SqlDataReader
        Dim myMsqlDataReader As MySqlDataReader
        Dim myCountRow As Integer
        Dim mSnToolcode As Object
        Dim mSnLocationcode As Object

        ' An empty code returns before any connection is made and leaves the grid row unchanged.
        If SeekCode.Length = 0 Then Exit Sub

        ' 0 uses OleDb, 1 SqlClient and 2 MySqlClient. Any other value leaves myConn and myCmd
        ' holding whatever objects they held before.
        Select Case myDatabasetype
            Case 0 ' Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 ' MsSql
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 ' Msql
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        mChkLoop = False ' Allow Loop
        Try
            With myConn
                ' The connection string cannot be changed on an open connection, so it is closed
                ' first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The tool code always comes from the row that has focus when the call is made, not
            ' from a parameter.
            mToolcode = GridView.GetFocusedRowCellValue("Toolcode")
            ' Locationcode 
            mSql = "Select * From View_toollocation "
            mSql = mSql & " Where Toolcode =@Toolcode "
            mSql = mSql & "And Locationcode =@Locationcode"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                ' OleDb binds parameters by position rather than name, so these must be added in
                ' the same order as the placeholders in the SQL. If() sends an empty string when
                ' the cell value is Nothing.
                .Parameters.AddWithValue("@Toolcode", If(mToolcode, ""))
                .Parameters.AddWithValue("@Locationcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first returned row is read, and any further matches are ignored.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                With GridView
                    .SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                    .SetFocusedRowCellValue(GridView.Columns("SN"), "")

                    ' Only tools whose Toolsntype is "Y" go on to the serial number lookup. For
                    ' other tools, SN stays blank and Locationmain keeps the matched code.
                    If mySqldr.Item("Toolsntype") = "Y" Then
                        mSql = "Select  *  From View_toolsn  WHERE  "
                        mSql = mSql & " Toolcode=@Toolcode "
                        mSql = mSql & " And Locationcode=@Locationcode"

                        ' Only serials with SNStatus 'Y' qualify. Ordering by SN makes the first
                        ' row read the lowest one.
                        mSql = mSql & " And SNStatus='Y'"
                        mSql = mSql & " Order by SN"

                        ' The key values are copied out before the reader is closed, because a
                        ' closed reader can no longer be read. The reader must be closed before
                        ' the second command runs on the same connection.
                        mSnToolcode = mySqldr.Item("Toolcode")
                        mSnLocationcode = mySqldr.Item("Locationcode")
                        mySqldr.Close()

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Toolcode", mSnToolcode)
                            .Parameters.AddWithValue("@Locationcode", mSnLocationcode)
                            mySqldr = .ExecuteReader
                        End With
                        ' Example: tool T1 at location A01 with active serials S05 and S02. The
                        ' rows come back as S02, then S05, so SN becomes S02.
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            With GridView
                                .SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                            End With
                        Else
                            With GridView
                                ' With no active serial at this location, the location match is
                                ' undone so the row is not left pointing to a location without a
                                ' usable serial.
                                .SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                                .SetFocusedRowCellValue(GridView.Columns("SN"), "")
                            End With
                        End If
                        mySqldr.Close()
                    End If
                End With
            Else
                With GridView
                    .SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                    .SetFocusedRowCellValue(GridView.Columns("SN"), "")
                End With
            End If
            ' This runs on every successful path, including after the inner reader was already
            ' closed.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Any failure, including a failed Open or query, shows mErrorMsg followed by the
            ' exception text. The grid cells are left as they were when the error happened.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' Runs whether or not an error occurred, so mChkLoop is always True again after the
            ' call.
            mChkLoop = True ' Disable Loop
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup and cell updates as ShowLocationcode, step for step. The SQL text differs only
    ''' by a trailing space, so a change to one usually needs the same change in the other.
    ''' </summary>
    Private Sub ShowLocationfirst(ByVal SeekCode As String)
        Dim mToolcode As String
        Dim mSql As String
        Dim myOleDbDataReader As OleDb.OleDbDataReader
        Dim myMssqlDataReader As SqlDataReader
        Dim myMsqlDataReader As MySqlDataReader
        Dim myCountRow As Integer
        Dim mSnToolcode As Object
        Dim mSnLocationcode As Object

        If SeekCode.Length = 0 Then Exit Sub

        Select Case myDatabasetype
            Case 0 ' Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 ' MsSql
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 ' Msql
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        mChkLoop = False ' Allow Loop
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mToolcode = GridView.GetFocusedRowCellValue("Toolcode")
            ' Locationcode  
            mSql = "Select * From View_toollocation "
            mSql = mSql & " Where Toolcode =@Toolcode "
            mSql = mSql & "And Locationcode =@Locationcode "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                ' OleDb binds by order, so Toolcode must stay before Locationcode here as well.
                .Parameters.AddWithValue("@Toolcode", If(mToolcode, ""))
                .Parameters.AddWithValue("@Locationcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                With GridView
                    .SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                    .SetFocusedRowCellValue(GridView.Columns("SN"), "")

                    If mySqldr.Item("Toolsntype") = "Y" Then
                        mSql = "Select  *  From View_toolsn  WHERE  "
                        mSql = mSql & " Toolcode=@Toolcode "
                        mSql = mSql & " And Locationcode=@Locationcode "

                        mSql = mSql & " And SNStatus='Y'"
                        mSql = mSql & " Order by SN"

                        ' The values are read before Close, since the reader cannot be used once
                        ' closed.
                        mSnToolcode = mySqldr.Item("Toolcode")
                        mSnLocationcode = mySqldr.Item("Locationcode")
                        mySqldr.Close()

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Toolcode", mSnToolcode)
                            .Parameters.AddWithValue("@Locationcode", mSnLocationcode)
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            With GridView
                                .SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                            End With
                        Else
                            With GridView
                                ' No active serial clears both cells, just as a missing location
                                ' match does.
                                .SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                                .SetFocusedRowCellValue(GridView.Columns("SN"), "")
                            End With
                        End If
                        mySqldr.Close()
                    End If
                End With
            Else
                With GridView
                    .SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                    .SetFocusedRowCellValue(GridView.Columns("SN"), "")
                End With
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' Runs on success and failure alike, so mChkLoop is never left False.
            mChkLoop = True ' Disable Loop
        End Try
    End Sub

    ''' <summary>
    ''' Pressing the SN editor button starts a serial number search for the tool in the focused row.
    ''' </summary>
    Private Sub RpSN_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpSN.ButtonClick
        Dim myFrm_seektoolSN As New Frm_seektoolSN

        ' The dialog is pre-filled with the focused row's tool code and description before it is
        ' shown.
        myFrm_seektoolSN.TxtToolcode.Text = GridView.GetFocusedRowCellValue("Toolcode")
        myFrm_seektoolSN.TxtTooldes.Text = GridView.GetFocusedRowCellValue("Tooldes")
        ' ShowDialog blocks until the dialog closes. Only then does ShowToolSN run, using whatever
        ' myFormParameterStrA holds at that point.
        myFrm_seektoolSN.ShowDialog(Me)

        ShowToolSN(myFormParameterStrA)
    End Sub

End Class

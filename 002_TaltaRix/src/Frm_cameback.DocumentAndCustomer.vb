' Fills the Frm_cameback form from the database. ShowCameback loads one document's header fields
' and binds its detail rows to the grid. ShowApcode fills the Ap fields and up to two phone and
' two fax numbers. The Leave handlers and search buttons feed codes into these loaders. Every
' loader rebuilds the shared myConn and myCmd objects for the provider chosen by myDatabasetype
' and closes the connection when it finishes.
Imports DevExpress.XtraEditors.Controls

Partial Public Class Frm_cameback
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing for an empty code. If no header row matches, the caption and fields keep their
    ''' earlier values and the grid is not rebound.
    ''' </summary>
    Private Sub ShowCameback(ByVal SeekCode As String)
        Dim mySql As String
        Dim ds As DataSet
        Dim mParam As String

        If SeekCode.Length = 0 Then Exit Sub

        ' 0 selects OleDb, 1 selects SqlClient and 2 selects MySql. The shared connection and
        ' command objects are replaced on each call.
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
        ' OleDb binds "?" markers by position. The other two providers bind by the name
        ' "@SeekCode", so the same text serves as both the SQL marker and the parameter name.
        If myDatabasetype = 0 Then mParam = "?" Else mParam = "@SeekCode"

        mySql = ""
        Try
            With myConn
                ' ConnectionString can only be assigned while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Camebackhead Where Docno=" & mParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue(mParam, SeekCode)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching header row is read. HasRows then decides between loading the
            ' document and leaving the form untouched.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' A found document switches the caption to edit mode through SetMode.
                Me.Text = SetMode(mFormtext, "Edit")

                TxtDocno.Text = mySqldr("Docno")
                TxtDays.DateTime = mySqldr("Days")
                TxtTimes.Text = mySqldr("Times")
                TxtRefdoc.Text = mySqldr("Refdoc")
                TxtApcode.Text = mySqldr("Apcode")
                TxtAptitle.Text = mySqldr("Aptitle")
                TxtApname.Text = mySqldr("Apname")
                TxtApaddr1.Text = mySqldr("Apaddr1")
                TxtApaddr2.Text = mySqldr("Apaddr2")
                TxtAptel.Text = mySqldr("Aptel")
                TxtApfax.Text = mySqldr("Apfax")
                TxtDateline.DateTime = mySqldr("Dateline")
                TxtPersoncode.Text = mySqldr("Personcode")
                TxtPersontitle.Text = mySqldr("Persontitle")
                TxtPersonname.Text = mySqldr("Personname")
                TxtTotalcost.Value = mySqldr("Totalcost")
                TxtComments.Text = mySqldr("Comments")

                ' The reader is closed before the detail query because the same connection is
                ' reused, and a connection can have only one open reader.
                mySqldr.Close()

                ' The detail rows share the header's Docno parameter and are sorted by Item, so
                ' the grid shows lines in item order.
                mySql = "Select * From Camebackdetail Where Docno=" & mParam & " Order By Item"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)

                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)

                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue(mParam, SeekCode)
                ds = New DataSet
                myAdapter.Fill(ds, "Camebackdetail")
                ' The grid is bound to a new DataSet on each load, which replaces any rows shown
                ' earlier.
                GridControl.DataSource = ds.Tables("Camebackdetail")
            End If
            myConn.Close()

        Catch ex As Exception
            ' The warning joins mErrorMsg with the exception text. Closing an already closed
            ' connection is harmless in ADO.NET.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub TxtApcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtApcode.Leave
        ' Runs a lookup each time focus leaves a non-empty code box, even if the text has not
        ' changed.
        If TxtApcode.Text.Length > 0 Then ShowApcode(TxtApcode.Text)
    End Sub

    Private Sub BtnSeekAp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekAp.Click
        Dim myForm As New Frm_seekapcode
        myForm.Location = New Point(129, 101)
        myForm.ShowDialog(Me)
        ' Reads the code left in myFormParameterStrA after the search dialog closes. A blank or
        ' all-space value loads nothing.
        If Trim(myFormParameterStrA).Length > 0 Then ShowApcode(myFormParameterStrA)
    End Sub

    Private Sub ShowApcode(ByVal SeekCode As String)
        ' These two values are reset on every call, before the empty-code check, so a blank code
        ' still clears them.
        mArCreditday = 0
        mArCreditmoney = 0

        Dim mySql As String
        Dim ds As DataSet
        Dim i As Integer, j As Integer
        Dim mAptel As String, mApfax As String
        Dim mTelcount As Integer, mFaxcount As Integer
        Dim mParam As String

        If SeekCode.Length = 0 Then Exit Sub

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
        If myDatabasetype = 0 Then mParam = "?" Else mParam = "@SeekCode"

        mySql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Apcode Where Apcode=" & mParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue(mParam, SeekCode)
                mySqldr = .ExecuteReader
            End With

            ' When the code is not found, the typed code and the other Ap fields stay as they
            ' were.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtApcode.Text = mySqldr("Apcode")
                TxtAptitle.Text = mySqldr("Aptitle")
                TxtApname.Text = mySqldr("Apname")
                TxtApaddr1.Text = mySqldr("Apaddr1")
                TxtApaddr2.Text = mySqldr("Apaddr2")
                mySqldr.Close()

                ' The phone query reuses the same parameter value after the Apcode reader is
                ' closed.
                mySql = "Select * From Apphone Where Apcode=" & mParam
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(mParam, SeekCode)
                    mySqldr = .ExecuteReader
                End With
                mAptel = ""
                mApfax = ""
                mTelcount = 0
                mFaxcount = 0
                Do While mySqldr.Read()
                    ' Types other than "1" and "4" count as phones, "4" counts as fax, and "1" is
                    ' skipped. Each number is prefixed with a comma, and an extension is added
                    ' after a dash.
                    If mySqldr("Apphonetype") <> "1" AndAlso mySqldr("Apphonetype") <> "4" Then
                        mTelcount = mTelcount + 1
                        ' Only the first two rows of each kind are kept, because the counter is
                        ' checked after being incremented. Rows "555" ext "12", "777" and "888"
                        ' give ",555-12,777".
                        If mTelcount < 3 Then
                            mAptel = mAptel & "," + mySqldr("Apphoneno")
                            If mySqldr("Apphoneext").Length <> 0 Then mAptel = mAptel & ("-" & mySqldr("Apphoneext"))
                        End If

                    End If
                    If mySqldr("Apphonetype") = "4" Then
                        mFaxcount = mFaxcount + 1
                        If mFaxcount < 3 Then
                            mApfax = mApfax & "," + mySqldr("Apphoneno")
                            If mySqldr("Apphoneext").Length <> 0 Then mApfax = mApfax & ("-" & mySqldr("Apphoneext"))
                        End If
                    End If
                Loop
                mySqldr.Close()
                ' If no phone rows match, the box is emptied.
                If mAptel.Length > 0 Then TxtAptel.Text = Mid(mAptel, 2, mAptel.Length) Else TxtAptel.Text = ""

                If mApfax.Length > 0 Then
                    TxtApfax.Text = Mid(mApfax, 2, mApfax.Length)

                    myConn.Close()
                Else
                    TxtApfax.Text = ""
                End If
                ' After a successful load, focus moves to TxtAptitle.
                TxtAptitle.Focus()

            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        ' Same pattern as TxtApcode_Leave, for the person code handled by ShowPersoncode.
        If TxtPersoncode.Text.Length > 0 Then ShowPersoncode(TxtPersoncode.Text)
    End Sub

    Private Sub BtnSeekPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPerson.Click
        Dim myForm As New Frm_seekpersoncode
        myForm.Location = New Point(129, 101)
        myForm.ShowDialog(Me)
        ' Like BtnSeekAp_Click, this passes the dialog's result through myFormParameterStrA.
        If Trim(myFormParameterStrA).Length > 0 Then ShowPersoncode(myFormParameterStrA)
    End Sub

End Class

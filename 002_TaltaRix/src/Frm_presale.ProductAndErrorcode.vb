' Looks up product codes and error codes for the presale form, copies their descriptions into its
' text boxes, and handles the seek buttons that pick codes from modal search dialogs. Each lookup
' builds a command to match myDatabasetype (0 OLE DB, 1 SQL Server, 2 MySQL), reopens the shared
' myConn, reads one row through the shared mySqldr and then closes both. Each seek button shows
' its dialog and then uses whatever myFormParameterStrA holds once the dialog closes.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_presale
    Inherits System.Windows.Forms.Form

#Region " Variables Declaration "

    ' VARIABLES PRIVADAS ------------------------------------------------------------------

#End Region

#Region " Methods "
    ''' <summary>
    ''' Fills TxtPdcode and TxtPddes from the first Pdcode row whose Pdcode equals SeekCode. With no
    ''' match both boxes keep their text. Any database error is shown in a message box rather than
    ''' thrown.
    ''' </summary>
    Private Sub ShowPdcode(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0 ' -> OLEDB
                ' Creating a new command on each call keeps its Parameters collection down to this
                ' call's single value.
                myCmd = New OleDb.OleDbCommand()
            Case 1 ' -> SQL
                myCmd = New SqlClient.SqlCommand()
            Case 2 ' -> MySQL
                myCmd = New MySqlCommand()
        End Select

        Dim mySql As String
        Dim mySqlda As OleDb.OleDbDataReader
        Dim mySqlda2 As SqlClient.SqlDataReader
        Dim mySqlda3 As MySqlDataReader
        Dim myEx As Exception
        Dim n As Integer
        Try
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                ' A connection string can only be changed on a closed connection, so an open one
                ' is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim myParam As String = "@SeekCode"
            ' OLE DB binds parameters by position with ?, so the name passed below matters only
            ' for SQL Server and MySQL.
            If myDatabasetype = 0 Then myParam = "?"
            mySql = "Select * From Pdcode Where Pdcode=" & myParam & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used. When the result is empty the text boxes are
            ' left unchanged.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtPdcode.Text = mySqldr.Item("Pdcode")
                TxtPddes.Text = mySqldr.Item("Pddes")
            End If
            mySqldr.Close()

            myConn.Close()
        Catch myEx
            MessageBox.Show(mErrorMsg & myEx.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region " Events "

    Private Sub BtnSeekBrandcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekBrandcode.Click
        Dim frmSeek_brandcode As New Frm_seekbrandcode
        frmSeek_brandcode.Location = New Point(129, 101)
        frmSeek_brandcode.ShowDialog(Me)
        ' Copies the dialog's result straight into the box without a database lookup, so an empty
        ' result clears it.
        TxtBrandcode.Text = myFormParameterStrA
    End Sub

    Private Sub TxtErrorcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtErrorcode.Leave
        ' A blank code skips the lookup. A matching code is rewritten with the value stored in
        ' Errorcode.
        If Me.TxtErrorcode.Text = "" Then
            Exit Sub
        End If
        ShowErrorcode(TxtErrorcode.Text)
    End Sub

    Private Sub BtnSeekErrorcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekErrorcode.Click
        Dim frmSeek_errorcode As New Frm_seekerrorcode
        frmSeek_errorcode.Location = New Point(129, 101)
        frmSeek_errorcode.ShowDialog(Me)
        ' The chosen code goes through ShowErrorcode, which returns at once if the code is empty.
        ShowErrorcode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Follows the same flow as ShowPdcode against the Errorcode table, filling the code box and
    ''' its four description boxes from the first matching row.
    ''' </summary>
    Private Sub ShowErrorcode(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0 ' -> OLEDB
                myCmd = New OleDb.OleDbCommand()
            Case 1 ' -> SQL
                myCmd = New SqlClient.SqlCommand()
            Case 2 ' -> MySQL
                myCmd = New MySqlCommand()
        End Select

        Dim mySql As String
        Dim mySqlda As OleDb.OleDbDataReader
        Dim mySqlda2 As SqlClient.SqlDataReader
        Dim mySqlda3 As MySqlDataReader
        Dim myEx As Exception

        Dim n As Integer
        Try

            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim myParam As String = "@SeekCode"
            If myDatabasetype = 0 Then myParam = "?"
            mySql = "Select * From Errorcode Where Errorcode=" & myParam

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtErrorcode.Text = mySqldr.Item("Errorcode")
                TxtErrdes1.Text = mySqldr.Item("Errdes1")
                TxtErrdes2.Text = mySqldr.Item("Errdes2")
                TxtErrdes3.Text = mySqldr.Item("Errdes3")
                TxtErrdes4.Text = mySqldr.Item("Errdes4")
            End If
            mySqldr.Close()

            myConn.Close()
        Catch myEx
            MessageBox.Show(mErrorMsg & myEx.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub RepositoryItemButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        Dim frmSeek_stcode As New Frm_seekstcode
        frmSeek_stcode.Location = New Point(129, 101)
        frmSeek_stcode.ShowDialog(Me)
        ' The chosen code is passed on to ShowStcode.
        ShowStcode(myFormParameterStrA)
    End Sub

#End Region

End Class

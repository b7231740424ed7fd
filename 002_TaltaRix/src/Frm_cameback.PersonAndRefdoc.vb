' Loads a person record by code into the person fields, and loads a reference document either when
' the reference box loses focus or after a search dialog. ShowPersoncode builds a
' provider-specific connection and command from myDatabasetype, runs a parameterized query and
' fills three text boxes. The search button reads myFormParameterStrA, which the dialog is
' expected to set, and passes it to ShowCame.
Option Explicit On
Imports DevComponents.DotNetBar
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Partial Public Class Frm_cameback
    Inherits System.Windows.Forms.Form

#Region "Method"
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        ' An empty code returns at once, so neither the database nor the fields are touched.
        If SeekCode.Length = 0 Then Exit Sub
        ' A new connection and command replace the shared fields on every call.
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mySql As String = ""
        Try

            With myConn
                ' The connection is closed first because its connection string can only be set
                ' while it is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Personcode Where Personcode=@Personcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' When no row matches, the three fields keep their previous values.
            If mySqldr.HasRows = True Then

                TxtPersoncode.Text = mySqldr("Personcode")
                TxtPersontitle.Text = mySqldr("Persontitle")
                TxtPersonname.Text = mySqldr("Personname")
                mySqldr.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure is shown as a warning, and the connection is still closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

#End Region


    Private Sub TxtRefdoc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefdoc.Leave
        If Me.TxtRefdoc.Text.Length > 0 Then
            Call ShowCame(Me.TxtRefdoc.Text)
        End If
    End Sub


    Private Sub BtnSeekRefdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekRefdoc.Click
        Dim myFrmSeek As New Frm_seekcame()
        myFrmSeek.Location = New Point(129, 101)
        myFrmSeek.ShowDialog(Me)
        ' Trim makes a blank or whitespace-only value skip the lookup.
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowCame(myFormParameterStrA)
        End If
    End Sub
End Class

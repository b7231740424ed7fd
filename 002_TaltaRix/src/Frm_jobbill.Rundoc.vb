' Fills the document-number box with the next service document number, and loads a bill when a
' number is typed in or picked from a search dialog. Rundoc reads the Docno table and joins its
' reference prefix to the next run number. The Leave handler and the search button both pass a
' number to ShowDocBill.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports MySql.Data.MySqlClient
Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    '2558/09/01

    Private Sub Rundoc()
        ' myDatabasetype picks the command provider: 0 OleDb, 1 SqlClient, 2 MySQL.
        Select Case myDatabasetype
            Case 0
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim sql As String
        Dim dr As System.Data.OleDb.OleDbDataReader
        Dim ds As System.Data.SqlClient.SqlDataReader
        Dim ds1 As MySql.Data.MySqlClient.MySqlDataReader
        ' A setting of "N" turns numbering off and leaves TxtDocno unchanged.
        If myRunDoc = "N" Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first Docno row is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' For example, a Servicedocrun of 41 gives the prefix plus RunDigit(42); the
                ' stored counter is only read here, not changed.
                TxtDocno.Text = mySqldr.Item("Servicedocref") & RunDigit(mySqldr.Item("Servicedocrun") + 1)
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then
            ShowDocBill(TxtDocno.Text)
        End If
    End Sub

    Private Sub BtnSeekcode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeekcode.Click
        Dim myFrm As New Frm_seekjobbill
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        myFrm.Dispose()


        ' This runs after the dialog closes, so myFormParameterStrA holds whatever value the
        ' search form left in it.
        ShowDocBill(myFormParameterStrA)
    End Sub



End Class

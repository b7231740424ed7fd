' Fills the stock-code box with the next code from the Docno table, and looks a code up when the
' box is left or a code is picked in a search dialog. Rundoc builds a connection and command for
' the provider chosen by myDatabasetype, reads the first Docno row, then closes both. The two
' handlers pass the typed or chosen code to ShowStcode.
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    Private Sub Rundoc()

        ' 0 selects OleDb, 1 SQL Server and 2 MySQL; any other value leaves the earlier myConn and
        ' myCmd in place.
        Select Case myDatabasetype
            Case Is = 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case Is = 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mySQLst As String = "", runNo As Integer, myDS As DataSet
        Dim myOLEDB As OleDbDataReader, mySQLSER As SqlDataReader, mySQLR As MySqlDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQLst = "Select * From Docno"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLst
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Only the first Docno row is used: Stcoderef is followed by RunDigit of the
                ' stored run plus one, so a Stcoderun of 41 passes 42.
                Me.TxtStcode.Text = (mySqldr.Item("Stcoderef") & RunDigit(mySqldr.Item("Stcoderun") + 1))
            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()

        End Try
    End Sub

    Private Sub TxtStcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStcode.Leave
        If TxtStcode.Text.Length > 0 Then
            ' The barcode copies the code only when mySetbarcode is exactly "Y".
            If mySetbarcode = "Y" Then
                TxtStbarcode.Text = TxtStcode.Text
            End If
            ShowStcode(TxtStcode.Text)
        End If
    End Sub

    Private Sub BtnSeekcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim myFrm As New Frm_seekstcode
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog(Me)
        ' The dialog is modal, so this runs after it closes; a blank or whitespace-only
        ' myFormParameterStrA is ignored.
        If Trim$(myFormParameterStrA).Length > 0 Then
            ShowStcode(myFormParameterStrA)
        End If
    End Sub
End Class

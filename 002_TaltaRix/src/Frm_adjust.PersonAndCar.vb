' Looks up person and car records by code and copies their fields into the form's text boxes. It
' also opens the car search dialog and removes rows from the cost grid. Both lookups share the
' module-level connection, command and reader (myConn, myCmd, mySqldr) and pick the database
' provider from myDatabasetype. After a car code is loaded, AddDataOpen is called to refresh the
' dependent data.
Imports TaltaRix.myModule
Imports System.Windows.Forms

Partial Public Class Frm_adjust
    Inherits System.Windows.Forms.Form

    Private Sub ShowPersoncode(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub

        ' myDatabasetype picks the provider: 0 is OleDb, 1 is SQL Server and 2 is MySQL. Any other
        ' value keeps whatever objects myConn and myCmd already hold.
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

        Dim mSelectstring As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With

            ' OleDb only supports positional "?" placeholders, while the other providers bind the
            ' named @SeekCode. Setting the parameter name below works for every provider, because
            ' OleDb ignores it and binds by position.
            mSelectstring = "Select * From Personcode Where Personcode=" & If(myDatabasetype = 0, "?", "@SeekCode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSelectstring
                .Connection = myConn
                .Parameters.Clear()
                ' The parameter is typed as Object so one block of late-bound code can set its
                ' name and value for any provider.
                Dim mParameter As Object = .CreateParameter()
                mParameter.ParameterName = "@SeekCode"
                mParameter.Value = SeekCode
                .Parameters.Add(mParameter)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is read. If nothing matches, the text boxes keep their
            ' previous values.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersonname.Text = mySqldr.Item("Personname")
                mySqldr.Close()
            End If

            myConn.Close()
            mySqldr.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the dependent data through AddDataOpen each time the keep type selection changes.
    ''' </summary>
    Private Sub ComboKeeptype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        AddDataOpen()
    End Sub
    Private Sub BtnSeekCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCar.Click
        Dim frmSeek As New Frm_seekcarcode

        frmSeek.Location = New Point(129, 101)
        frmSeek.ShowDialog(Me)
        frmSeek.Dispose()

        ' After the dialog closes, a non-empty myFormParameterStrA is taken as the chosen car
        ' code. It is loaded first so AddDataOpen sees the new TxtCarcode value.
        If myFormParameterStrA.Length > 0 Then
            ShowCarcode(myFormParameterStrA)
            AddDataOpen()
        End If
    End Sub
    Private Sub ShowCarcode(ByVal SeekCode As String)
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
        Dim mSelectstring As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The placeholder follows the same rule as the person lookup: "?" for OleDb and
            ' @SeekCode for the others.
            mSelectstring = "Select * From Carcode Where Carcode=" & If(myDatabasetype = 0, "?", "@SeekCode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSelectstring
                .Connection = myConn
                .Parameters.Clear()
                Dim mParameter As Object = .CreateParameter()
                mParameter.ParameterName = "@SeekCode"
                mParameter.Value = SeekCode
                .Parameters.Add(mParameter)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. If no row matches, TxtCarcode and TxtCarregno
            ' stay unchanged.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtCarcode.Text = mySqldr.Item("Carcode")
                TxtCarregno.Text = mySqldr.Item("Carregno")
                mySqldr.Close()
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub BtnRemoveitem_Click(sender As System.Object, e As System.EventArgs) Handles BtnRemoveitem.Click
        ' After the focused row is deleted, the total is recalculated from the remaining rows. An
        ' empty grid sets the total to 0 directly instead.
        GridView.DeleteRow(GridView.FocusedRowHandle)
        If GridView.RowCount > 0 Then
            CalculateCost()
        Else
            TxtTotalcost.Value = 0
        End If
    End Sub
    Private Sub TxtCarcode_Leave(sender As Object, e As System.EventArgs) Handles TxtCarcode.Leave
        ' An empty code skips both the lookup and the refresh.
        If TxtCarcode.Text <> "" Then
            ShowCarcode(TxtCarcode.Text)
            AddDataOpen()
        End If
    End Sub
End Class

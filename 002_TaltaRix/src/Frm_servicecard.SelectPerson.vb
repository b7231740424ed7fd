' Fills the person grid with the people linked to the focused row of the service card grid. A
' click on that grid always runs SelectPerson, and a focus change runs it only while mChkLoop is
' True. SelectPerson opens a connection of the kind chosen by myDatabasetype and binds a freshly
' filled table to GridControlPerson. It then copies the matching rows from the form-level
' myDsPerson into GridViewPerson. BtnSort renumbers the Items column of the main grid.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    Private Sub RpSaledoc_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpSaledoc.ButtonClick

    End Sub

    Private Sub GridViewPerson_DoubleClick(sender As System.Object, e As System.EventArgs) Handles GridViewPerson.DoubleClick

    End Sub

    Private Sub GridView_Click(sender As System.Object, e As System.EventArgs) Handles GridView.Click
        SelectPerson()
    End Sub

    Private Sub GridView_FocusedRowChanged(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView.FocusedRowChanged

        ' While mChkLoop is False, moving the focus leaves the person grid as it is until the next
        ' click.
        If mChkLoop = True Then
            SelectPerson()
        End If


    End Sub

    Private Sub SelectPerson()

        Dim ds As DataSet
        Dim sql As String = ""
        Dim myReadtable As OleDb.OleDbDataReader
        Dim mySqReadtable As SqlClient.SqlDataReader
        Dim myMYSqReadtable As MySqlDataReader
        Dim mRunrecord As Integer

        ' Provider 0 is OleDb, 1 is SQL Server and 2 is MySQL, and the adapter below is built with
        ' the same mapping.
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

        Try

            'Check Database

            With myConn
                ' ConnectionString can only be changed on a closed connection, so any open one is
                ' closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            'Read Data 
            sql = ""
            sql = sql & "Select * From Servicecardperson "
            sql = sql & "Where Cardno='XXXXBlankXXXX' "

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(sql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(sql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(sql, myConn)
            End Select

            ds = New DataSet
            ' The grid is bound to this newly filled table, so rows added below go into it rather
            ' than into myDsPerson.
            myAdapter.Fill(ds, "Servicecardperson")

            GridControlPerson.DataSource = ds.Tables("Servicecardperson")

            ' Only rows of myDsPerson whose Items equals the focused row's Items are copied. For
            ' example, focused Items 2 and stored Items 1, 2, 2 add two person rows. A null
            ' focused Items adds nothing.
            For mRunrecord = 0 To myDsPerson.Tables("Servicecardperson").Rows.Count - 1
                If IsDBNull(Me.GridView.GetFocusedRowCellValue("Items")) = False Then
                    If Me.GridView.GetFocusedRowCellValue("Items") = myDsPerson.Tables("Servicecardperson").Rows(mRunrecord).Item("Items") Then
                        Me.GridViewPerson.AddNewRow()
                        Me.GridViewPerson.SetFocusedRowCellValue(Me.GridViewPerson.Columns("Items"), myDsPerson.Tables("Servicecardperson").Rows(mRunrecord).Item("Items"))
                        Me.GridViewPerson.SetFocusedRowCellValue(Me.GridViewPerson.Columns("Personcode"), myDsPerson.Tables("Servicecardperson").Rows(mRunrecord).Item("Personcode"))
                        Me.GridViewPerson.SetFocusedRowCellValue(Me.GridViewPerson.Columns("Personname"), myDsPerson.Tables("Servicecardperson").Rows(mRunrecord).Item("Personname"))
                        Me.GridViewPerson.SetFocusedRowCellValue(Me.GridViewPerson.Columns("Labor"), myDsPerson.Tables("Servicecardperson").Rows(mRunrecord).Item("Labor"))
                        Me.GridViewPerson.SetFocusedRowCellValue(Me.GridViewPerson.Columns("Commition"), myDsPerson.Tables("Servicecardperson").Rows(mRunrecord).Item("Commition"))
                        ' Starting another new row commits the one just filled, and deleting the
                        ' focused row then removes that empty extra row.
                        Me.GridViewPerson.AddNewRow()
                        Me.GridViewPerson.DeleteRow(Me.GridViewPerson.FocusedRowHandle())
                    End If
                End If
            Next

            myConn.Close()

        Catch ex As Exception
            ' The message is shown with mErrorMsg in front of the exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnSort_Click(sender As System.Object, e As System.EventArgs) Handles BtnSort.Click

        ' Numbering follows the visible row order and starts at 1, so three rows become 1, 2 and
        ' 3.
        For i As Integer = 0 To GridView.RowCount - 1
            Me.GridView.SetRowCellValue(i, Me.GridView.Columns("Items"), i + 1)
        Next

    End Sub


End Class

' Builds a list of the grid's items and opens the person card dialog for the focused item. It
' first opens a connection of the kind picked by myDatabasetype and loads the Servicecardperson
' table's columns into myDsPersonTemp. The card number and the focused item reach the dialog
' through shared form parameter fields. Addperson runs only if items were copied and all three
' parameters come back non-empty. Focus then returns to the original row.
Imports System.Drawing.Printing
Imports DevExpress.Utils

Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    Private Sub BtnPerson_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPerson.Click
        Dim myDsPerson1A As DataSet
        Dim mySql As String
        Dim myReader As OleDb.OleDbDataReader
        Dim myReader2 As SqlClient.SqlDataReader
        Dim myReader3 As MySql.Data.MySqlClient.MySqlDataReader
        Dim frmperson As Frm_personcard
        Dim myRow As DataRow
        Dim ii As Integer
        Dim jj As Integer
        Dim myrowcurrent As Integer
        ' An empty grid returns before any connection is touched.
        If Me.GridView.RowCount = 0 Then Return
        ' Only types 0, 1 and 2 create a new connection and command; any other value leaves myConn
        ' as it was.
        If myDatabasetype = 0 Then
            myConn = New OleDb.OleDbConnection
            myCmd = New OleDb.OleDbCommand
        Else
            If myDatabasetype = 1 Then
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Else
                If myDatabasetype = 2 Then
                    myConn = New MySql.Data.MySqlClient.MySqlConnection
                    myCmd = New MySql.Data.MySqlClient.MySqlCommand
                End If
            End If
        End If

        mySql = ""
        Try
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If

            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' The fixed Cardno filter loads the table's column layout, so grid items can be added
            ' as new rows; any rows it matches are kept and counted too.
            mySql = "Select * From Servicecardperson Where Cardno='" & "XXXXBlankXXXX" & "' "

            If myDatabasetype = 0 Then
                myAdapter = New OleDb.OleDbDataAdapter
                myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
            Else
                If myDatabasetype = 1 Then
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                Else
                    If myDatabasetype = 2 Then
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                End If
            End If

            myDsPersonTemp = New DataSet
            myAdapter.Fill(myDsPersonTemp, "Servicecardperson")

            ' The focused row's handle is kept as a 1-based row position for later. For example,
            ' row handle 2 gives ii 3.
            ii = Me.GridView.FocusedRowHandle + 1
            ' The loop reads each row through the focused row, moving focus one step at a time;
            ' with 3 rows, focus visits handles 0, 1 and 2.
            Me.GridView.MoveFirst()
            For jj = 0 To GridView.RowCount - 1
                ' Null Items cells are skipped, so the table can stay empty.
                If Not IsDBNull(Me.GridView.GetFocusedRowCellValue("Items")) Then
                myRow = myDsPersonTemp.Tables("Servicecardperson").NewRow
                myRow("Items") = Me.GridView.GetFocusedRowCellValue("Items")
                myDsPersonTemp.Tables("Servicecardperson").Rows.Add(myRow)
                End If
                Me.GridView.MoveNext()

            Next
            Me.GridView.MoveFirst()

            frmperson = New Frm_personcard

            frmperson.Location = New System.Drawing.Point(129, 101)
            myFormParameterStrA = Me.TxtCardno.Text
            ' ii - 1 gives back the original handle, because the loop moved focus away from it.
            myFormParameterStrB = Me.GridView.GetRowCellValue(ii - 1, Me.GridView.Columns("Items"))
            frmperson.ShowDialog(Me)

            If myDsPersonTemp.Tables("Servicecardperson").Rows.Count > 0 Then
                ' myFormParameterStrC is not set in this method, so its value comes from the
                ' dialog or an earlier use.
                If myFormParameterStrA <> "" And myFormParameterStrB <> "" And myFormParameterStrC <> "" Then
                    Addperson(myFormParameterStrA, myFormParameterStrB, myFormParameterStrC)
                End If
            End If


            myConn.Close()
            ' Setting focus, moving next, then setting it again leaves the original row focused.
            Me.GridView.FocusedRowHandle = ii - 1
            Me.GridView.MoveNext()
            Me.GridView.FocusedRowHandle = ii - 1

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The connection is also closed when any step fails.
            myConn.Close()
        End Try
    End Sub

End Class

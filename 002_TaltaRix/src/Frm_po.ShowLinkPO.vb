' Turns the rows of the dataset's View_open table into PO items. ShowLinkPO opens a connection for
' the configured database type and fills a Porefer table through the matching adapter. It appends
' one row per View_open row, then adds up the quantities of consecutive rows that share a stock
' code. It calls AddPoItem and ShowStcode once for each such group. Leaving the tax-rate box or
' changing the tax type both recompute tax through CalTax.
Imports DevExpress.XtraEditors.Repository
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Partial Public Class Frm_po
    Inherits System.Windows.Forms.Form

    Private Sub ShowLinkPO(ByVal Showdataset As DataSet)
        Dim dtkeep As DataTable
        dtkeep = Showdataset.Tables("View_open")
        Dim myRow As DataRow
        Dim Showsql As String

        Showsql = ""
        Select Case myModule.myDatabasetype
            Case DatabaseType.Access
                myModule.myConn = New OleDb.OleDbConnection
            Case DatabaseType.SqlServer
                myModule.myConn = New SqlClient.SqlConnection
            Case DatabaseType.MySql
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        ' Loads the Porefer columns for NewRow, plus any rows whose Docno is 'Blank'.
        Showsql = "Select * From Porefer " & " Where Docno='Blank' "
        Try
            With myModule.myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myModule.myDatabasetype
                Case DatabaseType.Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(Showsql, myConn)
                Case DatabaseType.SqlServer
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(Showsql, myConn)
                Case DatabaseType.MySql
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(Showsql, myConn)
            End Select
            dsPorefer = New DataSet
            myAdapter.Fill(dsPorefer, "Porefer")
            Dim dtshow2 As DataTable = dsPorefer.Tables("Porefer")
            Dim N As Integer = 0
            Dim Laststcode As String = ""
            For I = 0 To dtkeep.Rows.Count - 1
                myRow = dtshow2.NewRow()
                myRow("Docno") = TxtDocno.Text
                ' Poitem increases only when the stock code differs from the previous row, so
                ' codes A,A,B,A number 1,1,2,3.
                If Laststcode <> dtkeep.Rows(I)("Stcode") Then
                    N = N + 1
                End If
                myRow("Poitem") = N
                myRow("Opendoc") = dtkeep.Rows(I)("Docno")
                myRow("JobNo") = dtkeep.Rows(I)("JobNo")
                myRow("Openstcode") = dtkeep.Rows(I)("Stcode")
                ' The linked quantity is Quan times Stcut, e.g. 5 × 12 = 60.
                myRow("Openquan") = dtkeep.Rows(I)("Quan") * dtkeep.Rows(I)("Stcut")
                myRow("Openitem") = dtkeep.Rows(I)("item")
                dtshow2.Rows.Add(myRow)
                Laststcode = dtkeep.Rows(I)("Stcode")
            Next

            Dim J As Integer = 0
            ' The arrays have slots 0 to 100, so more than 101 groups raise an exception handled
            ' by the Catch.
            Dim Keep(100) As String
            Dim Keepqty(100) As Decimal
            Dim Keepqty2 As Decimal
            Dim Keepstcode As String
            ' Row 0 is read without a check, so an empty table also ends in the Catch.
            Keepstcode = dtshow2.Rows(0)("Openstcode")
            Keepqty2 = dtshow2.Rows(0)("Openquan")
            Keep(J) = Keepstcode
            Keepqty(J) = Keepqty2
            ' Only consecutive rows merge, e.g. A(60), A(40), B(10) gives Keep {A,B}, Keepqty
            ' {100,10}, J=1.
            For I = 1 To dtshow2.Rows.Count - 1
                If Keepstcode = dtshow2.Rows(I)("Openstcode") Then
                    Keepqty2 = Keepqty2 + dtshow2.Rows(I)("Openquan")
                Else
                    Keepstcode = dtshow2.Rows(I)("Openstcode")
                    Keepqty2 = dtshow2.Rows(I)("Openquan")
                    J = J + 1
                End If
                Keep(J) = Keepstcode
                Keepqty(J) = Keepqty2
            Next
            ' J+1 groups, each one a new item set to its code and total.
            For I = 0 To J
                AddPoItem()
                ShowStcode(Keep(I), Keepqty(I))
            Next
            myConn.Close()

        Catch ex As Exception
            ' Any failure is shown with the mErrorMsg prefix and the connection is still closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


    Private Sub TxtTaxrate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTaxrate.Leave
        CalTax()
    End Sub

    Private Sub ComboTaxtype_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTaxtype.SelectedIndexChanged
        CalTax()
    End Sub
End Class

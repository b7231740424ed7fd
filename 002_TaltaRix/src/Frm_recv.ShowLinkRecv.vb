' Links open-document lines into this form. ShowLinkRecv reads the View_open table and turns each
' open line into a Recvrefer row in the dsRecvrefer field. It then totals quantity per run of
' consecutive equal stock codes and adds one grid row per run through AddRecvItem and ShowStcode.
' The database connection is built on each call from myDatabasetype and myStrConn and is closed in
' Finally. Changing the tax type combo reruns CalTax.
Imports DevExpress
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports System.Data.Odbc
Imports Stimulsoft.Report
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Showdataset must hold a View_open table with Docno, JobNo, item, Stcode, Quan and Stcut
    ''' columns. Row order matters, because runs are formed from neighbouring rows.
    ''' </summary>
    Private Sub ShowLinkRecv(ByVal Showdataset As DataSet)
        Dim dtOpen As DataTable = Showdataset.Tables("View_open")
        ' Values 0, 1 and 2 pick OleDb, SQL Server and MySQL. The adapter switch below uses the
        ' same values, so the command and the connection always match.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim str As String = ""
        Try
            ' เปิด Connection ถ้าปิดอยู๋ หรือ Close ให้ข้ามไป ห้ามเรียก myModule.ConnClose ก่อน Open เพราะจะเครียสในกรณีที่ปิดไปแล้ว
            With myConn
                ' A connection string can only be set on a closed connection, so an open one is
                ' closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            dsRecvrefer = New DataSet()

            ' Docno is a fixed literal here, not TxtDocno. The fill gives dtRecvrefer the
            ' Recvrefer columns that NewRow copies, and any rows it returns also take part in the
            ' totals below.
            str = "Select * From Recvrefer  Where Docno='" & "Blank" & "' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(str, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(str, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(str, myConn)
            End Select

            dsRecvrefer = New DataSet()
            myAdapter.Fill(dsRecvrefer, "Recvrefer")
            Dim dtRecvrefer As DataTable = dsRecvrefer.Tables("Recvrefer")
            Dim Recvitem As Integer = 0
            Dim CheckSame As String = ""

            '--------insert table------------
            For i As Integer = 0 To dtOpen.Rows.Count - 1
                Dim nRow As DataRow = dtRecvrefer.NewRow
                nRow("Docno") = TxtDocno.Text
                ' Recvitem rises by one each time Stcode differs from the previous open line, so
                ' codes A, A, B get 1, 1, 2. This numbers the same runs as crRun below. A first
                ' code equal to the empty start value would stay at 0.
                If CheckSame <> dtOpen.Rows(i)("Stcode") Then

                    Recvitem = Recvitem + 1

                End If
                nRow("Recvitem") = Recvitem
                nRow("Podoc") = ""
                nRow("Poitem") = 0
                nRow("Opendoc") = dtOpen.Rows(i)("Docno")
                nRow("JobNo") = dtOpen.Rows(i)("JobNo")
                nRow("Openitem") = dtOpen.Rows(i)("item")
                nRow("Openstcode") = dtOpen.Rows(i)("Stcode")
                ' Openquan is Quan times Stcut, so Quan 3 with Stcut 12 gives 36.
                nRow("Openquan") = dtOpen.Rows(i)("Quan") * dtOpen.Rows(i)("Stcut")
                nRow("Recvquan") = 0
                nRow("Remainstatus") = 0
                dtRecvrefer.Rows.Add(nRow)

                CheckSame = dtOpen.Rows(i)("Stcode")
            Next

            ' Totals the open quantity for each run of consecutive equal codes. Codes A, A, B, A
            ' with 36, 4, 10, 2 give A=40, B=10, A=2, and crRun ends at 2.
            Dim crRun As Integer = 0
            ' The arrays hold one slot per open line, which is the most runs there can be.
            Dim crStcode(dtRecvrefer.Rows.Count - 1) As String
            Dim crQuan(dtRecvrefer.Rows.Count - 1) As Decimal
            ' If there are no rows, Rows(0) throws and the Catch below shows the message.
            Dim strStcode As String = dtRecvrefer.Rows(0)("Openstcode")
            Dim dblQuan As Decimal = dtRecvrefer.Rows(0)("Openquan")
            crStcode(crRun) = strStcode
            crQuan(crRun) = dblQuan

            For i As Integer = 1 To dtRecvrefer.Rows.Count - 1
                If strStcode = dtRecvrefer.Rows(i)("Openstcode") Then
                    dblQuan += dtRecvrefer.Rows(i)("Openquan")
                Else
                    strStcode = dtRecvrefer.Rows(i)("Openstcode")
                    dblQuan = dtRecvrefer.Rows(i)("Openquan")
                    crRun += 1
                End If
                crStcode(crRun) = strStcode
                crQuan(crRun) = dblQuan
            Next

            ' crRun is the last index used, so crRun + 1 grid rows are added. ShowStcode fills
            ' each one with its run's code and total.
            For i As Integer = 0 To crRun
                AddRecvItem()
                Me.ShowStcode(crStcode(i), crQuan(i))
            Next
        Catch Ex As Exception
            MessageBox.Show(mErrorMsg & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' This runs on both success and failure. dsRecvrefer is a form field, so the built
            ' rows outlive this call, and nothing here writes them to the database.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a grid row and writes default values cell by cell to the focused row. mChkLoop stays
    ''' False until all writes are done.
    ''' </summary>
    Private Sub AddRecvItem()
        mChkLoop = False
        GridView.AddNewRow()
        ' RowCount is read once, when the loop starts. Each pass writes its pass number as Item,
        ' with blank text, zero amounts and Quan 1. It then adds a new row and deletes the focused
        ' one.
        For i As Integer = 1 To GridView.RowCount
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), i)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)

            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
        Next
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Any change of tax type recomputes the tax through CalTax.
    ''' </summary>
    Private Sub ComboTaxtype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTaxtype.SelectedIndexChanged
        CalTax()
    End Sub
End Class

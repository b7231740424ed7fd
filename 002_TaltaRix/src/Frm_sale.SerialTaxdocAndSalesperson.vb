' Handles lookups and recalculations on the sale form: choosing a serial number for the focused
' item row, proposing the next tax-document number, looking up the salesperson, renumbering
' payment rows and moving the due date. Lookup dialogs return their choice in the shared
' myFormParameterStrA, which the button handlers read after ShowDialog returns and pass to
' ShowStSN or ShowSalecode. Each database routine builds myConn and myCmd for the provider chosen
' by myDatabasetype, opens with myStrConn, reads the first row through the shared mySqldr, then
' closes the connection. ShowStSN writes the serial's location fields into the focused grid row
' and then calls CalculateCost, CalcalateReduce and CalTax in that order.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the serial lookup dialog filled with the focused row's Stcode and Stdes. The chosen
    ''' serial comes back in myFormParameterStrA and is applied only when it is non-empty. mChkLoop
    ''' stays False for the whole exchange and is set True again at the end.
    ''' </summary>
    Private Sub BtnSN_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnSN.ButtonClick
        mChkLoop = False

        Dim frmDialog As New Frm_seekstSN
        frmDialog.TxtStcode.Text = CStr(GridView.GetFocusedRowCellValue("Stcode"))
        frmDialog.TxtStdes.Text = CStr(GridView.GetFocusedRowCellValue("Stdes"))
        frmDialog.Location = New Point(129, 101)    'กำหนดจุดเริ่มแสดงฟอร์มที่เราเรียกใช้งาน
        frmDialog.ShowDialog(Me)                    'ใช้คำสั่ง ShowDialog ในการเปิดฟอร์มที่เราต้องการใช้งาน
        If myFormParameterStrA.Length > 0 Then
            ShowStSN(myFormParameterStrA)
        End If

        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Looks up SeekCode as a serial of the focused row's Stcode in View_stsn, limited to SNStatus
    ''' 'Y'. On a match, the serial and its location, layer, box and channel go into the focused
    ''' row. With no match, those five cells are blanked, so an unknown serial also clears any
    ''' earlier one.
    ''' </summary>
    Private Sub ShowStSN(ByVal SeekCode As String)  'เลือกข้อมูลสินค้า
        mChkLoop = False
        If SeekCode.Length = 0 Then
            Exit Sub
        End If

        ' Picks the ADO.NET provider: 0 is OleDb, 1 is SQL Server, 2 is MySQL. Any other value
        ' keeps whatever myConn and myCmd already held.
        Select Case myDatabasetype ''''''''''''''''''''''''''''''''check database type'''''''''''''''''''''''''''''''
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
        Dim myDs As DataSet ''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim mySql As String = ""
        Dim myDr As OleDb.OleDbDataReader
        Dim mySQLAdp As SqlClient.SqlDataReader
        Dim mysqldr3 As MySql.Data.MySqlClient.MySqlDataReader
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Try
            With myConn
                ' ConnectionString can only be assigned on a closed connection, so an open one is
                ' closed first.
                If .State = ConnectionState.Open Then   'ตรวจสอบว่าการ Connect ฐานข้อมูลถูกใช้งานหรือไม่ถ้าใช่ให้ทำการ ปิดก่อน
                    .Close()
                End If
                .ConnectionString = myStrConn           'กำหนด Connection ฐานข้อมูลใหม่
                .Open()                                 'ทำการเปิด Connection
            End With
            ''''''''''''''''''''''''''''''''''''
            Dim mStcode As String = CStr(GridView.GetFocusedRowCellValue("Stcode"))
            Dim prmStcode As String = "@Stcode"
            Dim prmSN As String = "@SN"
            ' OleDb binds parameters by position with "?" and ignores their names. The Stcode and
            ' SN values must therefore be added in the same order as the placeholders appear in
            ' the SQL.
            If myDatabasetype = 0 Then
                prmStcode = "?"
                prmSN = "?"
            End If
            mySql = "Select  *  From View_stsn  WHERE "
            mySql &= " Stcode =" & prmStcode
            mySql &= " And SN =" & prmSN
            mySql &= " And SNStatus='Y'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                ' If() turns a missing Stcode into an empty string, so a row without a code is
                ' queried with "" rather than a null value.
                .Parameters.AddWithValue("@Stcode", If(mStcode, ""))
                .Parameters.AddWithValue("@SN", SeekCode)
                mySqldr = .ExecuteReader
            End With

            ' Read moves to the first result and HasRows reports whether any row came back. If
            ' several serials match, only the first one is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))

                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("SNLayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("SNBox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("SNChannel"))
            Else
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")

                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
            End If
            mySqldr.Close()
            myConn.Close()
            ' The recalculations run only after the row's cells have been updated. An exception in
            ' the query jumps to the Catch block and skips them.
            CalculateCost()
            CalcalateReduce()
            CalTax()
            ''''''''''''''''''''''''''''''''''''''
            myConn.Close()                              'สั่งให้ปิดการการเรียกใช้ฐานข้อมูล
        Catch ex As Exception                           'ดักจับข้อผิดพลาดของคำสั่ง Try
            ' The error text is shown after the mErrorMsg prefix, and the connection is closed so
            ' the next lookup starts fresh.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()                              'สั่งให้ปิดการการเรียกใช้ฐานข้อมูล
        Finally
            ' Runs whether the query succeeded or failed, so mChkLoop is restored on both paths.
            mChkLoop = True
        End Try
    End Sub
    ''' <summary>
    ''' Returns True, after warning with mChkDupSN, when LocateDupData reports a repeat in the SN
    ''' column of GridView. It returns False otherwise.
    ''' </summary>
    Private Function CheckDupSN() As Boolean
        ' An empty grid cannot hold duplicates, so it returns at once without touching mChkLoop.
        If GridView.RowCount = 0 Then Return False
        mChkLoop = False

        Dim fldCount As Integer ''ให้ตัวเลื่อน
        Dim fldRow As Integer   ''target row

        fldRow = GridView.FocusedRowHandle
        fldCount = GridView.RowCount

        Dim fldSearch() As DevExpress.XtraGrid.Columns.GridColumn = {SN}   ''field ที่ใช้กำหนดเงื่อนไขอ้างอิง
        Dim valueList() As Object                                               ''ข้อมูลที่เราต้องการอ้างอิง 

        Dim mSN As String
        mSN = CStr(GridView.GetFocusedRowCellValue("SN"))
        valueList = {mSN}

        ' Only the SN column is passed as the search field. The outcome depends entirely on what
        ' LocateDupData reports for that column.
        If myModule.LocateDupData(GridView, fldSearch) = True Then
            MessageBox.Show(mChkDupSN, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mChkLoop = True
            Return True
        End If

        mChkLoop = True
        Return False
    End Function
    ''' <summary>
    ''' Leaving any of the four total boxes reruns CalTax, so a hand edit to one total is reflected
    ''' in the others.
    ''' </summary>
    Private Sub TxtTotalamount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalamount.Leave
        CalTax()
    End Sub

    Private Sub TxtTotaltax_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotaltax.Leave
        CalTax()
    End Sub

    Private Sub TxtTotaltrade_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotaltrade.Leave
        CalTax()
    End Sub

    Private Sub TxtTotalall_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalall.Leave
        CalTax()
    End Sub

    ''' <summary>
    ''' mChkruntax is set to "Y" before the number is generated.
    ''' </summary>
    Private Sub BtnAutoruntax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutoruntax.Click
        mChkruntax = "Y"
        Rundoctax()
    End Sub
    ''' <summary>
    ''' Proposes the next tax-document number from the Docno table and shows it in TxtTaxdoc. Only
    ''' the first Docno row is read, and no counter is written back here.
    ''' </summary>
    Private Sub Rundoctax() ''''''runtax document running''''''''''''''''' 
        '''''''''''''''''''''''''''''''''get new digit'''''''''''''''''''''''''
        Select Case myDatabasetype ''''''''''''''''''''''''''''''''check database type'''''''''''''''''''''''''''''''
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
        Dim myDs As DataSet ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim mySql As String = ""
        Dim myDr As OleDb.OleDbDataReader
        Dim mySQLAdp As SqlClient.SqlDataReader
        Dim mysqldr3 As MySql.Data.MySqlClient.MySqlDataReader
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Try
            With myConn
                If .State = ConnectionState.Open Then   'ตรวจสอบว่าการ Connect ฐานข้อมูลถูกใช้งานหรือไม่ถ้าใช่ให้ทำการ ปิดก่อน
                    .Close()
                End If
                .ConnectionString = myStrConn           'กำหนด Connection ฐานข้อมูลใหม่
                .Open()                                 'ทำการเปิด Connection
            End With
            ''''''''''''''''''''''''''''''''''''
            mySql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' A tax type starting with "3" uses the temporary prefix and counter; any other
                ' type uses the tax-document ones. For example, with Taxdocrun 41 the text becomes
                ' Taxdocref followed by RunDigit(42).
                If Mid(ComboTaxtype.Text, 1, 1) = "3" Then
                    Me.TxtTaxdoc.Text = mySqldr.Item("Tempdocref") & myModule.RunDigit(mySqldr.Item("Tempdocrun") + 1)
                Else
                    Me.TxtTaxdoc.Text = mySqldr.Item("Taxdocref") & myModule.RunDigit(mySqldr.Item("Taxdocrun") + 1)
                End If
            End If
            mySqldr.Close()
            ''''''''''''''''''''''''''''''''''''''
            myConn.Close()                              'สั่งให้ปิดการการเรียกใช้ฐานข้อมูล
        Catch ex As Exception                           'ดักจับข้อผิดพลาดของคำสั่ง Try
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()                              'สั่งให้ปิดการการเรียกใช้ฐานข้อมูล
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers the Item column as "1", "2", … in the current row order by moving focus row by
    ''' row. It then returns focus to the first row. With three rows, the items become "1", "2" and
    ''' "3".
    ''' </summary>
    Private Sub BtnSortItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSortItem.Click
        GridViewSalepay.MoveFirst()
        For fld = 1 To GridViewSalepay.RowCount
            GridViewSalepay.SetFocusedRowCellValue(GridViewSalepay.Columns("Item"), CStr(fld))
            GridViewSalepay.MoveNext()
        Next
        GridViewSalepay.MoveFirst()
    End Sub

    Private Sub ComboSaletype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboSaletype.SelectedIndexChanged
        ' Only sale types beginning with "2" move the due date. mArCreditday days are added to the
        ' date already in TxtDateline, so selecting such a type again adds the days again. For
        ' example, with 30 credit days a date ten days out becomes forty days out.
        If Mid(ComboSaletype.Text, 1, 1) = "2" Then
            TxtDateline.DateTime = DateAdd(DateInterval.Day, mArCreditday, TxtDateline.DateTime)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the salesperson when the code box is left non-empty, so a typed code fills in the
    ''' name.
    ''' </summary>
    Private Sub TxtSalecode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSalecode.Leave
        If TxtSalecode.Text.Length > 0 Then
            ShowSalecode(TxtSalecode.Text)
        End If
    End Sub

    Private Sub BtnSeekSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekSale.Click
        Dim frmDialog As New Frm_seekpersoncode
        frmDialog.Location = New Point(129, 101)    'กำหนดจุดเริ่มแสดงฟอร์มที่เราเรียกใช้งาน
        frmDialog.ShowDialog(Me)                    'ใช้คำสั่ง ShowDialog ในการเปิดฟอร์มที่เราต้องการใช้งาน
        ' The blank check uses the trimmed value, but ShowSalecode receives the untrimmed text
        ' from the dialog.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowSalecode(myFormParameterStrA)
        End If

    End Sub
    ''' <summary>
    ''' Finds SeekCode in the Personcode table and fills in the salesperson code and name. An empty
    ''' SeekCode returns before any database work.
    ''' </summary>
    Private Sub ShowSalecode(ByVal SeekCode As String)          'เลือกข้อมูลพนักงานขาย
        If SeekCode.Length = 0 Then       'ถ้าตัวแปร SeekCode ไม่ได้กำหนดให้ออก
            Exit Sub
        End If

        Select Case myDatabasetype ''''''''''''''''''''''''''''''''check database type'''''''''''''''''''''''''''''''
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
        Dim myDs As DataSet ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim mySql As String = ""
        Dim myDr As OleDb.OleDbDataReader
        Dim mySQLAdp As SqlClient.SqlDataReader
        Dim mysqldr3 As MySql.Data.MySqlClient.MySqlDataReader
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Try
            With myConn
                If .State = ConnectionState.Open Then   'ตรวจสอบว่าการ Connect ฐานข้อมูลถูกใช้งานหรือไม่ถ้าใช่ให้ทำการ ปิดก่อน
                    .Close()
                End If
                .ConnectionString = myStrConn           'กำหนด Connection ฐานข้อมูลใหม่
                .Open()                                 'ทำการเปิด Connection
            End With
            ''''''''''''''''''''''''''''''''''''
            Dim prmPersoncode As String = "@Personcode"
            ' OleDb uses a positional "?"; the other providers bind by the "@Personcode" name.
            If myDatabasetype = 0 Then
                prmPersoncode = "?"
            End If
            mySql = "Select * From Personcode" & " Where Personcode=" & prmPersoncode
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' On a match, both the code and the name are rewritten from the table. On a miss, only
            ' the name is cleared and the typed code stays as entered.
            If mySqldr.HasRows = True Then
                TxtSalecode.Text = mySqldr.Item("Personcode")
                TxtSalename.Text = mySqldr.Item("Personname")
            Else
                TxtSalename.Text = ""
            End If
            mySqldr.Close()
            ' Focus moves to the name box once the lookup has finished.
            TxtSalename.Focus()
            ''''''''''''''''''''''''''''''''''''''
            myConn.Close()                              'สั่งให้ปิดการการเรียกใช้ฐานข้อมูล
        Catch ex As Exception                           'ดักจับข้อผิดพลาดของคำสั่ง Try
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()                              'สั่งให้ปิดการการเรียกใช้ฐานข้อมูล
        End Try
    End Sub
End Class

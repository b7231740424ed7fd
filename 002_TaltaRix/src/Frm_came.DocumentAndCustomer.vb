' Loads a stored document and its customer details into the form, using whichever of three
' database providers myDatabasetype selects. ShowCame reads one Camehead row by document number
' into the header controls, then binds the matching Camedetail rows to the grid. Leaving the
' customer-code box, or picking from the lookup dialog, calls ShowApcode, which fills the customer
' fields plus at most two phone and two fax numbers. Every routine rebuilds the form-level myConn
' and myCmd on each call and shares mySqldr, so a reader must be closed before the next query runs
' on the same connection.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_came
    Inherits System.Windows.Forms.Form

    ' *** 帳款信用(日期)(金額) ***

    ' *** 錯誤訊息 ***

    Private Sub ShowCame(ByVal SeekCode As String)
        ' *** 顯示來賓 ***
        Dim strSQL As String
        Dim sdta As DataSet

        If SeekCode.Length = 0 Then Exit Sub

        ' 0 picks OleDb, 1 SQL Server and 2 MySQL; any other value keeps the connection and
        ' command objects from the previous call.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case 1 : myConn = New SqlConnection : myCmd = New SqlCommand
            Case 2 : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select

        strSQL = ""
        Try
            With myConn
                ' The connection object was just created, so it is normally closed here; the check
                ' guards against reuse of an open one.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With
            strSQL = "Select * From Camehead Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' HasRows reports whether the query matched at all, whatever this Read returns. When
            ' there is a match, this call positions the reader on the first row so the fields
            ' below can be read.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                ' *** 表頭資料 ***
                Me.Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = mySqldr("Docno")
                ' CDate converts the stored value for the date editor; a null or unconvertible
                ' value throws and ends in the error message below.
                TxtDays.DateTime = CDate(mySqldr("Days"))          ' 來賓日期
                TxtTimes.Text = mySqldr("Times")                   ' 來賓時間
                TxtApcode.Text = mySqldr("Apcode")                 ' 客戶代號
                TxtAptitle.Text = mySqldr("Aptitle")               ' 客戶稱謂
                TxtApname.Text = mySqldr("Apname")                 ' 客戶名稱
                TxtApaddr1.Text = mySqldr("Apaddr1")               ' 客戶地址一
                TxtApaddr2.Text = mySqldr("Apaddr2")               ' 客戶地址二
                TxtAptel.Text = mySqldr("Aptel")                   ' 客戶電話
                TxtApfax.Text = mySqldr("Apfax")                   ' 客戶傳真
                TxtDateline.DateTime = CDate(mySqldr("Dateline"))  ' 完成日期
                TxtPersoncode.Text = mySqldr("Personcode")         ' 員工編號
                TxtPersontitle.Text = mySqldr("Persontitle")       ' 員工稱謂
                TxtPersonname.Text = mySqldr("Personname")         ' 員工姓名
                TxtTotalcost.Value = mySqldr("Totalcost")          ' 合計金額
                TxtComments.Text = mySqldr("Comments")             ' 說明

                ' The header reader is closed first because the detail query reuses the same open
                ' connection.
                mySqldr.Close()

                ' *** 商品項目資料 ***
                strSQL = "Select * From Camedetail Where Docno=@Docno Order By Item"
                ' The adapter must match the provider chosen above so its command can run on
                ' myConn. Ordering by Item keeps the grid rows in line-item order.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(strSQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(strSQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(strSQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                sdta = New DataSet
                myAdapter.Fill(sdta, "Camedetail")
                ' The grid is bound to a new DataSet on every call, so a previous document's rows
                ' are replaced rather than merged.
                GridControl.DataSource = sdta.Tables("Camedetail")
            End If
            myConn.Close()

        Catch ex As Exception
            ' Any failure, including a failed open or a bad conversion, shows mErrorMsg followed
            ' by the exception text, and the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only a non-empty code triggers a lookup, so clearing the box leaves the customer fields as
    ''' they are.
    ''' </summary>
    Private Sub TxtApcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtApcode.Leave
        ' *** 顯示客戶 ***
        If TxtApcode.Text.Length > 0 Then ShowApcode(TxtApcode.Text)
    End Sub

    Private Sub BtnSeekAp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekAp.Click
        ' *** 客戶查詢 ***
        Dim mForm As New Frm_seekapcode

        ' The lookup dialog is modal and opens at a fixed screen position relative to its default
        ' placement rules.
        mForm.Location = New Point(129, 101)
        mForm.ShowDialog(Me)

        ' The chosen code is expected in the shared myFormParameterStrA after the dialog closes.
        ' The value is tested after Trim, but passed on untrimmed.
        If Trim(myFormParameterStrA).Length > 0 Then ShowApcode(myFormParameterStrA)
    End Sub

    Private Sub ShowApcode(ByVal SeekCode As String)
        ' *** 顯示客戶 ***
        Dim strSQL As String
        Dim sdta As DataSet
        Dim i As Integer
        Dim strPhone As String
        Dim strFax As String
        Dim intTel, intFax As Integer

        ' The credit day and amount are reset before the empty-code check, so even an empty call
        ' clears them.
        mArCreditday = 0 : mArCreditmoney = 0

        If SeekCode.Length = 0 Then Exit Sub

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        strSQL = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With

            strSQL = "Select * From Apcode Where Apcode=@Apcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Apcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            ' When no customer row matches, every customer field keeps its old value and focus
            ' does not move.
            If mySqldr.HasRows = True Then
                ' *** 基本資料 ***
                TxtApcode.Text = mySqldr("Apcode")
                TxtAptitle.Text = mySqldr("Aptitle")
                TxtApname.Text = mySqldr("Apname")
                TxtApaddr1.Text = mySqldr("Apaddr1")
                TxtApaddr2.Text = mySqldr("Apaddr2")
                mySqldr.Close()

                ' *** 電話傳真 ***
                strSQL = "Select * From Apphone Where Apcode=@Apcode"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Apcode", SeekCode)
                    mySqldr = .ExecuteReader
                End With

                strFax = ""
                strPhone = ""
                intTel = 0
                intFax = 0
                Do While mySqldr.Read()
                    ' *** 電話 ***
                    If mySqldr("Apphonetype") <> "1" AndAlso mySqldr("Apphonetype") <> "4" Then
                        intTel += 1
                        ' Each counter is incremented before the test, so only the first two
                        ' numbers of each kind are kept. With three phone rows, the third still
                        ' raises intTel to 3 but is not added.
                        If intTel < 3 Then
                            strPhone = strPhone & ("," + mySqldr("Apphoneno"))
                            ' An extension is appended after a hyphen only when it is non-empty,
                            ' so a number without one shows alone.
                            If mySqldr("Apphoneext").Length <> 0 Then
                                strPhone = strPhone & ("-" & mySqldr("Apphoneext"))
                            End If
                        End If
                    End If

                    ' *** 傳真 ***
                    If mySqldr("Apphonetype") = "4" Then
                        intFax += 1
                        If intFax < 3 Then
                            strFax = strFax & ("," + mySqldr("Apphoneno"))
                            If mySqldr("Apphoneext").Length <> 0 Then
                                strFax = strFax & ("-" & mySqldr("Apphoneext"))
                            End If
                        End If
                    End If
                Loop
                mySqldr.Close()
                ' Each number is added with a leading comma, and Mid drops the first one. For
                ' example, ",123,456-7" becomes "123,456-7". With no matching rows, the box is
                ' emptied.
                If strPhone.Length > 0 Then TxtAptel.Text = Mid(strPhone, 2, strPhone.Length) Else TxtAptel.Text = ""
                If strFax.Length > 0 Then
                    TxtApfax.Text = Mid(strFax, 2, strFax.Length)
                    myConn.Close()
                Else
                    TxtApfax.Text = ""
                End If

                ' Focus moves to the title box only after a customer has been found.
                TxtAptitle.Focus()
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the customer-code handler and passes a non-empty employee code to ShowPersoncode.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        ' *** 顯示員工 ***
        If TxtPersoncode.Text.Length > 0 Then ShowPersoncode(TxtPersoncode.Text)
    End Sub

    Private Sub BtnSeekPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPerson.Click
        ' *** 查詢員工 ***
        Dim mForm As New Frm_seekpersoncode

        mForm.Location = New Point(129, 101)
        mForm.ShowDialog(Me)

        ' Like the customer lookup, this relies on myFormParameterStrA holding the picked code
        ' once the modal dialog returns; an empty or blank value skips the lookup.
        If Trim(myFormParameterStrA).Length > 0 Then ShowPersoncode(myFormParameterStrA)
    End Sub

End Class

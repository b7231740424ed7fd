' Fills the purchase order form's supplier fields from the Apcode table, and its phone and fax
' boxes from the Apphone table, for a code that is typed in or picked from a lookup dialog. Each
' lookup builds the shared myConn and myCmd for the provider chosen by myDatabasetype (0 OleDb, 1
' SqlClient, 2 MySql) and passes the seek code as a parameter. The placeholder text for that
' parameter depends on the provider. Lookup dialogs hand back their choice in myFormParameterStrA.
' The stock code button in the grid works the same way through ShowStcode and then writes the
' chosen code into the focused row.
Imports DevExpress.XtraEditors.Controls
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class Frm_po
    Inherits System.Windows.Forms.Form

#Region "Declaretion"
#End Region
#Region "Declaretion"
#End Region
    Private Sub TxtApcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtApcode.Leave
        ' Leaving the box empty skips the lookup, and the supplier fields keep their current
        ' values.
        If TxtApcode.Text = "" Then Exit Sub
        ShowApcode(TxtApcode.Text)
    End Sub
    Private Sub BtnSeekApcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekApcode.Click
        Dim FrmSub As New Frm_seekapcode                   'set instane to form
        FrmSub.Location = New Point(129, 101)        'set Location to Form
        FrmSub.ShowDialog(Me)                              'show form frmsub
        ' An empty myFormParameterStrA after the dialog closes means nothing was chosen, so no
        ' lookup runs.
        If myFormParameterStrA.Length > 0 Then ShowApcode(myFormParameterStrA)
    End Sub
#Region "ShowApcode"
    Private Sub ShowApcode(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub 'check Apcode is blank return

        Dim mPhoneCount As Integer, mFaxCount As Integer
        Dim mPhone As String, mFax As String
        'setObj connection and command
        Select Case myDatabasetype
            ' For any other myDatabasetype value, myConn and myCmd keep whatever objects they held
            ' before.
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
        Dim sAddCond As String = ""
        mPhone = ""
        mFax = ""
        Try
            With myConn
                ' The shared connection may still be open from earlier use, and ConnectionString
                ' cannot be changed on an open connection, so it is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With 'End myCon

            sAddCond = "Select * From Apcode Where Apcode=" & SeekParameterName()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sAddCond
                .Connection = myConn
                SetSeekParameter(SeekCode)
                mySqldr = .ExecuteReader
                ' The reader is already running at this point, so clearing the parameters leaves
                ' the command ready for the next query.
                .Parameters.Clear()
            End With
            ' Read must come before the fields are read, and only the first matching row is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtApcode.Text = mySqldr.Item("Apcode")
                TxtAptitle.Text = mySqldr.Item("Aptitle")
                TxtApname.Text = mySqldr.Item("Apname")
                TxtApaddr1.Text = mySqldr.Item("Apaddr1")
                TxtApaddr2.Text = mySqldr.Item("Apaddr2")
                TxtAptaxid.Text = mySqldr.Item("Aptaxid")
                TxtApbranchcode.Text = mySqldr.Item("Apbranchcode")
                ' The reader is closed before the Apphone query because the connection can have
                ' only one open reader at a time.
                mySqldr.Close()

                'show Apphone
                sAddCond = "Select * From Apphone Where Apcode=" & SeekParameterName()
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sAddCond
                    .Connection = myConn
                    SetSeekParameter(SeekCode)
                    mySqldr = .ExecuteReader
                    .Parameters.Clear()
                End With
                mFax = ""
                mPhone = ""
                mPhoneCount = 0
                mFaxCount = 0
                Do While mySqldr.Read
                    ' Type 4 rows are faxes and type 1 rows are skipped. Every other type counts
                    ' as a phone. For example, three type 2 rows A, B (extension 12) and C give
                    ' ",A,B-12", which shows as "A,B-12".
                    If mySqldr.Item("Apphonetype") <> "1" AndAlso mySqldr.Item("Apphonetype") <> "4" Then
                        mPhoneCount += 1
                        ' Only the first two phone numbers are kept, but mPhoneCount still counts
                        ' every row.
                        If mPhoneCount < 3 Then
                            mPhone &= "," + mySqldr.Item("Apphoneno")
                            If mySqldr.Item("Apphoneext").ToString.Length <> 0 Then mPhone &= "-" & mySqldr.Item("Apphoneext")
                        End If
                    End If
                    If mySqldr.Item("Apphonetype") = "4" Then
                        mFaxCount += 1
                        If mFaxCount < 3 Then
                            mFax &= "," + mySqldr.Item("Apphoneno")
                            If mySqldr.Item("Apphoneext").ToString.Length <> 0 Then mFax &= "-" & mySqldr.Item("Apphoneext")
                        End If
                    End If
                Loop
                mySqldr.Close()

                ' Mid from position 2 drops the leading comma. A box is emptied when no numbers
                ' were found.
                If mPhone.ToString.Length > 0 Then TxtAptel.Text = Mid(mPhone, 2, mPhone.ToString.Length) Else TxtAptel.Text = ""
                If mFax.ToString.Length > 0 Then TxtApfax.Text = Mid(mFax, 2, mFax.ToString.Length) Else TxtApfax.Text = ""

                ' The connection is closed only after both reads have finished.
                myConn.Close()

            Else
                mySqldr.Close()
                myConn.Close()
            End If
        Catch ex As Exception
            ' Fields filled before the error keep their new values.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "SeekParameter"
    Private Function SeekParameterName() As String
        ' OleDb uses positional "?" placeholders, while SqlClient and MySql bind by the name
        ' @SeekCode.
        If myDatabasetype = 0 Then Return "?"
        Return "@SeekCode"
    End Function

    Private Sub SetSeekParameter(ByVal SeekCode As String)
        ' Declaring prm as Object lets late binding set its properties for any provider's
        ' parameter type.
        Dim prm As Object = myCmd.CreateParameter
        prm.ParameterName = "@SeekCode"
        prm.Value = SeekCode
        ' Clearing first keeps exactly one parameter on the command, even if an earlier call left
        ' one behind.
        myCmd.Parameters.Clear()
        myCmd.Parameters.Add(prm)
    End Sub
#End Region

    Private Sub RepStcode_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepStcode.ButtonClick
        Dim FrmSub As New Frm_seekstcode                   'set instane to form
        FrmSub.Location = New Point(129, 101)        'set Location to Form
        FrmSub.ShowDialog(Me)                              'show form frmsub
        If myFormParameterStrA.Length > 0 Then
            ShowStcode(myFormParameterStrA, 1)
            ' mChkLoop is False only while the grid cell is written, and is then set back to True.
            mChkLoop = False
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), myFormParameterStrA)
            mChkLoop = True
        End If
    End Sub

End Class

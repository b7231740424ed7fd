' Handles the job form's lookups for the error code, the receiving person, the job-status person
' and the status description, along with the seek buttons that open picker dialogs. Each picker
' dialog is shown modally, and its choice is read back from myFormParameterStrA after it closes.
' That value is then either copied straight into a text box or passed to a Show method.
' ShowErrorcode, ShowJobrecvperson and ShowJobperson each build a provider-specific connection and
' command from myDatabasetype, run a parameterised SELECT by code, and copy the first matching row
' into text boxes or into the focused GridViewStatus row. The shared flag mChkLoop is cleared
' while one of these lookups runs and restored in Finally, and both CellValueChanged handlers
' return early while it is False, so values written by a lookup do not start another lookup.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only while mChkLoop is True, so changes made during a lookup are ignored. A change in
    ''' the column named Personcode passes the new value, converted to text, to ShowPerson.
    ''' </summary>
    Private Sub GridViewPerson_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewPerson.CellValueChanged
        If mChkLoop = False Then
            Exit Sub
        End If

        If e.Column.Name = "Personcode" Then
            ShowPerson(Convert.ToString(e.Value))
        End If
    End Sub
    ''' <summary>
    ''' Unlike the error and person buttons, the picked value is copied into TxtPdcode as it is,
    ''' with no database lookup. Whatever myFormParameterStrA holds after the dialog closes replaces
    ''' the box.
    ''' </summary>
    Private Sub BtnSeekStgroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekStgroup.Click
        Dim f = New Frm_seekpdcode
        f.Location = New Point(129, 101)
        f.ShowDialog(Me)
        TxtPdcode.Text = myFormParameterStrA
    End Sub

    ''' <summary>
    ''' Same as the product-code button: the value from myFormParameterStrA goes straight into
    ''' TxtBrandcode without being checked against the database.
    ''' </summary>
    Private Sub BtnSeekBrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBrand.Click
        Dim f = New Frm_seekbrandcode
        f.Location = New Point(129, 101)
        f.ShowDialog(Me)
        TxtBrandcode.Text = myFormParameterStrA
    End Sub

    ''' <summary>
    ''' Leaving an empty box does nothing. A non-empty code is looked up, and if no row matches,
    ''' ShowErrorcode blanks the code and all four description boxes, so an unknown code does not
    ''' stay on screen.
    ''' </summary>
    Private Sub TxtErrorcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtErrorcode.Leave
        If TxtErrorcode.Text.Length > 0 Then
            ShowErrorcode(TxtErrorcode.Text)
        End If
    End Sub
    ''' <summary>
    ''' If myFormParameterStrA is empty after the dialog closes, ShowErrorcode returns at its length
    ''' check and the current boxes are kept.
    ''' </summary>
    Private Sub BtnSeekError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekError.Click
        Dim f = New Frm_seekerrorcode
        f.Location = New Point(129, 101)
        f.ShowDialog(Me)
        ShowErrorcode(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Looks up Errorcode rows by exact code and fills TxtErrorcode and TxtErrdes1 to TxtErrdes4
    ''' from the first match, or blanks all five boxes when nothing matches. Each call replaces the
    ''' form-level myConn and myCmd. Any exception is shown with mErrorMsg as a prefix.
    ''' </summary>
    Private Sub ShowErrorcode(ByVal SeekCode As String)
        Dim ShowDs As DataSet
        Dim ShowSql, Ssql As String
        Dim ShowOleDr As OleDbDataReader
        Dim ShowSqlDr As SqlClient.SqlDataReader
        Dim ShowMySqlDr As MySql.Data.MySqlClient.MySqlDataReader

        Dim ex As Exception
        Dim X As Integer
        Dim ParamName As String
        Dim SeekParam As Object

        If SeekCode.Length = 0 Then
            Exit Sub
        End If

        ' myDatabasetype picks the provider: 0 is OleDb, 1 is the SQL Server client and 2 is the
        ' MySQL connector.
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Ssql = ""
        ShowSql = ""

        Try
            ' Cleared before any control or cell is written, so the CellValueChanged handlers
            ' ignore changes this lookup causes. Finally sets it back even when the query throws.
            mChkLoop = False
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()

            End With

            ' OleDb binds parameters by position and needs the ? marker, while SqlClient and MySQL
            ' bind by name. For code E01 on SQL Server, the text becomes Select * From Errorcode
            ' WHERE Errorcode=@SeekCode, with E01 bound as the value.
            If myDatabasetype = 0 Then
                ParamName = "?"
            Else
                ParamName = "@SeekCode"
            End If
            Ssql = "Select  *  From Errorcode  WHERE  Errorcode=" & ParamName & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Ssql
                .Connection = myConn
                .Parameters.Clear()
                ' CreateParameter returns the provider's own parameter type. It is held as Object
                ' so the same lines set its name and value through late binding for all three
                ' providers. The name @SeekCode matches the named marker and plays no part in
                ' OleDb's positional binding.
                SeekParam = .CreateParameter()
                SeekParam.ParameterName = "@SeekCode"
                SeekParam.Value = SeekCode
                .Parameters.Add(SeekParam)
                mySqldr = .ExecuteReader
            End With
            ' Read moves onto the first row if there is one, and HasRows then tells whether the
            ' SELECT matched anything. If several rows share the code, only the first is shown.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' A NULL column value is shown as an empty box.
                TxtErrorcode.Text = Convert.ToString(mySqldr("Errorcode"))
                TxtErrdes1.Text = Convert.ToString(mySqldr("Errdes1"))
                TxtErrdes2.Text = Convert.ToString(mySqldr("Errdes2"))
                TxtErrdes3.Text = Convert.ToString(mySqldr("Errdes3"))
                TxtErrdes4.Text = Convert.ToString(mySqldr("Errdes4"))
            Else
                TxtErrorcode.Text = ""
                TxtErrdes1.Text = ""
                TxtErrdes2.Text = ""
                TxtErrdes3.Text = ""
                TxtErrdes4.Text = ""
            End If

            ' The connection is closed on both the success and the error path, and the next lookup
            ' creates a new one.
            myConn.Close()

        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()

        Finally
            mChkLoop = True
        End Try

    End Sub

    Private Sub TxtJobrecvcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtJobrecvcode.Leave
        If TxtJobrecvcode.Text.Length > 0 Then
            ShowJobrecvperson(TxtJobrecvcode.Text)
        End If
    End Sub
    Private Sub BtnSeekPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPerson.Click
        Dim f = New Frm_seekpersoncode
        f.Location = New Point(129, 101)
        f.ShowDialog(Me)
        ShowJobrecvperson(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Follows the same lookup pattern as ShowErrorcode against the Personcode table, filling
    ''' TxtJobrecvcode and TxtJobrecvname. When no person matches, both boxes are blanked.
    ''' </summary>
    Private Sub ShowJobrecvperson(ByVal SeekCode As String)
        Dim ShowDs As DataSet
        Dim ShowSql, Ssql As String
        Dim ShowOleDr As OleDbDataReader
        Dim ShowSqlDr As SqlClient.SqlDataReader
        Dim ShowMySqlDr As MySql.Data.MySqlClient.MySqlDataReader

        Dim ex As Exception
        Dim X As Integer
        Dim ParamName As String
        Dim SeekParam As Object

        If SeekCode.Length = 0 Then
            Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Ssql = ""
        ShowSql = ""

        Try
            mChkLoop = False
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()

            End With

            If myDatabasetype = 0 Then
                ParamName = "?"
            Else
                ParamName = "@SeekCode"
            End If
            Ssql = "Select  *  From Personcode  WHERE  Personcode =" & ParamName

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Ssql
                .Connection = myConn
                .Parameters.Clear()
                SeekParam = .CreateParameter()
                SeekParam.ParameterName = "@SeekCode"
                SeekParam.Value = SeekCode
                .Parameters.Add(SeekParam)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Unlike ShowErrorcode, these columns are assigned without Convert.ToString, so
                ' they rely on implicit conversion of the column value to String.
                TxtJobrecvcode.Text = mySqldr("Personcode")
                TxtJobrecvname.Text = mySqldr("Personname")
            Else
                TxtJobrecvcode.Text = ""
                TxtJobrecvname.Text = ""
            End If

            myConn.Close()

        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()

        Finally
            mChkLoop = True
        End Try

    End Sub

    ''' <summary>
    ''' The chosen code goes through ShowJobperson, which writes it and the person's name into the
    ''' focused GridViewStatus row.
    ''' </summary>
    Private Sub RpJobpersoncode_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpJobpersoncode.ButtonClick
        Dim f = New Frm_seekpersoncode
        f.Location = New Point(129, 101)
        f.ShowDialog(Me)
        ShowJobperson(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Looks up a person code and writes it, with Personname, into the Jobpersoncode and
    ''' Jobpersonname cells of the focused GridViewStatus row. When no person matches, both cells
    ''' are blanked.
    ''' </summary>
    Private Sub ShowJobperson(ByVal SeekCode As String)
        Dim ShowDs As DataSet
        Dim ShowSql, Ssql As String
        Dim ShowOleDr As OleDbDataReader
        Dim ShowSqlDr As SqlClient.SqlDataReader
        Dim ShowMySqlDr As MySql.Data.MySqlClient.MySqlDataReader

        Dim ex As Exception
        Dim X As Integer
        Dim ParamName As String
        Dim SeekParam As Object

        If SeekCode.Length = 0 Then
            Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Ssql = ""
        ShowSql = ""

        Try
            ' These cell writes raise GridViewStatus.CellValueChanged. With the flag False, that
            ' handler exits at once; otherwise writing Jobpersoncode would call ShowJobperson
            ' again from inside itself.
            mChkLoop = False
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()

            End With

            If myDatabasetype = 0 Then
                ParamName = "?"
            Else
                ParamName = "@SeekCode"
            End If
            Ssql = "Select  *  From Personcode  WHERE  Personcode =" & ParamName & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Ssql
                .Connection = myConn
                .Parameters.Clear()
                SeekParam = .CreateParameter()
                SeekParam.ParameterName = "@SeekCode"
                SeekParam.Value = SeekCode
                .Parameters.Add(SeekParam)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The code written is SeekCode itself, as typed or picked, not the Personcode
                ' value read back from the row.
                GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobpersoncode"), SeekCode)
                GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobpersonname"), mySqldr("Personname"))
            Else
                GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobpersoncode"), "")
                GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobpersonname"), "")
            End If

            myConn.Close()

        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()

        Finally
            mChkLoop = True
        End Try

    End Sub
    ''' <summary>
    ''' Maps a status code to one of fourteen descriptions, mDes01 to mDes14, and writes it into the
    ''' Jobdescript cell of the focused row; for example, PD writes mDes04. An empty or unlisted
    ''' code leaves Jobdescript unchanged. mChkLoop is not cleared here, so the write re-enters the
    ''' status handler, which ignores the Jobdescript column.
    ''' </summary>
    Private Sub ShowJobstatus(ByVal Showstatus As String)

        If Showstatus.Length = 0 Then
            Exit Sub
        End If
        If Showstatus = "BJ" Then
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes01)
        End If
        If Showstatus = "EA" Then
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes02)
        End If
        If Showstatus = "QT" Then
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes03)
        End If
        If Showstatus = "PD" Then
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes04)
        End If
        If Showstatus = "PR" Then
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes05)
        End If
        If Showstatus = "WT" Then
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes06)
        End If
        If Showstatus = "RC" Then
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes07)
        End If
        If Showstatus = "WC" Then
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes08)
        End If
        If Showstatus = "DC" Then
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes09)
        End If
        If Showstatus = "C1" Then
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes10)
        End If
        If Showstatus = "C2" Then
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes11)
        End If
        If Showstatus = "HG" Then
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes12)
        End If
        If Showstatus = "HB" Then
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes13)
        End If
        If Showstatus = "CL" Then
            GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes14)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on e.Column.Name, the column's control name, to the lookup for that column. While
    ''' mChkLoop is False, it returns before dispatching, so a lookup's own writes do not cascade.
    ''' </summary>
    Private Sub GridViewStatus_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewStatus.CellValueChanged
        If mChkLoop = False Then
            Exit Sub
        End If

        If e.Column.Name = "Jobpersoncode" Then
            ShowJobperson(Convert.ToString(e.Value))
        End If
        If e.Column.Name = "Jobstatus" Then
            ' Trim lets a padded value such as "PD " match its code in ShowJobstatus.
            ShowJobstatus(Trim(Convert.ToString(e.Value)))
        End If
        If e.Column.Name = "Machinelocationcode" Then
            ShowMachinelocation(Convert.ToString(e.Value))
        End If

    End Sub
    Private Sub RpMachinelocationcode_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpMachinelocationcode.ButtonClick


    End Sub

End Class

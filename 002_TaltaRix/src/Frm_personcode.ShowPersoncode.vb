' Loads one person record by code into this edit form, shows its picture and phone list, and sends
' a save to either adding or editing. ShowPersoncode picks connection and command classes from
' myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL), fills the text boxes from the Personcode row,
' then reuses the same open connection to fill the phone grid. ClearPicture runs first, so the
' previous image is disposed before each lookup. SaveData chooses AddData or EditData from the
' mode held in the form caption, which ShowPersoncode sets to Edit when a record is found.
Imports System.Data.OleDb
Imports System
Imports System.Data
Imports Microsoft.VisualBasic
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Windows.Forms
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class Frm_personcode
    Inherits System.Windows.Forms.Form

#Region "Variable"

#End Region

#Region "Show Code Page"

    Private Sub ShowPersoncode(ByVal SeekCode As String)
        ClearPicture()
        Dim nData As DataSet
        Dim Picturedata
        Dim mySql As String
        Dim mParam As String

        ' An empty code returns after the picture is cleared, so the other fields keep their
        ' earlier values.
        If (SeekCode.Length = 0) Then Return
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        mySql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb matches parameters by position through "?", so the name given below is ignored
            ' there; SqlClient and MySQL match it by the name @Personcode.
            If myDatabasetype = 0 Then mParam = "?" Else mParam = "@Personcode"
            mySql = "Select * From Personcode Where Personcode=" & mParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row. If no row matches, nothing is filled and the caption is
            ' not switched to Edit.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersontitle.Text = mySqldr.Item("Persontitle")
                TxtPersonname.Text = mySqldr.Item("Personname")
                TxtPersonnickname.Text = mySqldr.Item("Personnickname")
                TxtPersonaddr1.Text = mySqldr.Item("Personaddr1")
                TxtPersonaddr2.Text = mySqldr.Item("Personaddr2")
                TxtPersonlawaddr1.Text = mySqldr.Item("Personlawaddr1")
                TxtPersonlawaddr2.Text = mySqldr.Item("Personlawaddr2")
                TxtPersonmail.Text = mySqldr.Item("Personmail")
                TxtDepart.Text = mySqldr.Item("Depart")
                TxtPositions.Text = mySqldr.Item("Positions")
                ' "Y" selects index 0 and "N" index 1; any other stored value leaves the combo's
                ' current selection as it is.
                If mySqldr.Item("Prguser") = "Y" Then
                    ComboPrguser.SelectedIndex = 0
                Else
                    If mySqldr.Item("Prguser") = "N" Then
                        ComboPrguser.SelectedIndex = 1
                    End If
                End If
                TxtPasswords.Text = mySqldr.Item("Passwords")

                If IsDBNull(mySqldr.Item("Personpicture")) Then
                    Me.Picture.Image = Nothing
                Else
                    Picturedata = New Object
                    Picturedata = mySqldr.Item("Personpicture")
                    ' The raw picture value is also kept in the class-level mBitConvert.
                    mBitConvert = mySqldr.Item("Personpicture")
                    ' The picture is converted only when the second byte of the stored data is
                    ' above zero; otherwise the box is emptied.
                    If Picturedata(1) > 0 Then
                        Picture.Image = ConvertToImage(Picturedata)
                    Else
                        Me.Picture.Image = Nothing
                    End If

                End If

                ' The reader is closed here because the adapter's query below runs on the same
                ' connection, which cannot serve it while a reader is open.
                mySqldr.Close()

                mySql = "Select * From Personphone Where Personcode = " & mParam & " "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, CType(myConn, OleDbConnection))
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, CType(myConn, SqlClient.SqlConnection))
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, CType(myConn, MySqlClient.MySqlConnection))
                End Select
                ' The value comes from the code as read back from the database, not from SeekCode.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)

                nData = New DataSet
                myAdapter.Fill(nData, "Personphone")
                ' The grid is rebound only when phone rows exist, so a person with no phones
                ' leaves the grid's earlier data source in place.
                If nData.Tables("Personphone").Rows.Count > 0 Then
                    Me.GridControl.DataSource = nData.Tables("Personphone")
                End If

            End If
            ' This covers the no-match path; when a row was found, the reader was already closed
            ' above.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' On any error, whatever fields were filled before the failure stay on screen.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

#End Region

#Region "Button Remove Picture"

    Private Sub BtnRemovePicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemovePicture.Click

        If Me.Picture.Image Is Nothing Then Return
        Dim yn As DialogResult
        yn = MessageBox.Show(mClearPicMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If yn = Windows.Forms.DialogResult.No Then Return
        Me.Picture.Image = Nothing
        ' The stored path of any picture chosen earlier is dropped along with the image.
        mPathfile = ""

    End Sub

#End Region

#Region "Clear Picture"

    Private Sub ClearPicture()

        If Me.Picture.Image Is Nothing Then Return
        ' The image is disposed before the reference is dropped, which releases its bitmap
        ' resources at once.
        Me.Picture.Image.Dispose()
        Me.Picture.Image = Nothing

    End Sub

#End Region

#Region "Toolstrip"

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

#End Region

#Region "Save Data"

    Private Sub SaveData()

        ' Saving stops only when both add and edit rights are "N". With either right, both
        ' branches stay reachable.
        If mCanadd = "N" And mCanedit = "N" Then Return
        '**************** Add Data *****************
        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If

    End Sub

#End Region

End Class

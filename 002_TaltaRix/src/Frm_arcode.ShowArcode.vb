' Loads one record from the Arcode table into this form and saves it back through the add or edit
' path. A modal lookup dialog leaves a code in myFormParameterStrA, and ShowArcode then runs four
' queries in turn on one connection: the main row, its group description, and the phone and
' contact rows for the two grids. myDatabasetype picks the OleDb, SqlClient or MySql classes for
' the shared myConn, myCmd, mySqldr and myAdapter objects. SaveData picks AddData or EditData from
' the mode held in the form caption, which ShowArcode sets to Edit once a row is found.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.IO
Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim vDialog As New Frm_seekarcode
        vDialog.Location = New Point(129, 101)
        vDialog.ShowDialog(Me)
        ' A blank or whitespace-only value loads nothing, so closing the dialog without a choice
        ' leaves the form as it was.
        If Len(Trim(myFormParameterStrA)) > 0 Then
            ShowArcode(myFormParameterStrA)
        End If
    End Sub
    Private Sub ShowArcode(ByVal SeekCode As String)
        Dim vDataSet As DataSet
        Dim vStrsql As String
        Dim vOleDbDataReader As OleDbDataReader
        Dim vSqlDataReader As SqlDataReader
        Dim vMySqlDataReader As MySqlDataReader
        Dim vArgroupcode As String
        Dim ex As Exception
        Dim vParam As String
        ' An empty code returns before any connection or command is created.
        If SeekCode.Length = 0 Then Exit Sub

        ' 0 selects OleDb, 1 SqlClient and 2 MySql; the same mapping is repeated for the adapters
        ' further down.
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
        ' OleDb binds "?" placeholders by position, so the name "@Code" given to AddWithValue is
        ' not used there; SqlClient and MySql match the parameter by the name @Code.
        If myDatabasetype = 0 Then vParam = "?" Else vParam = "@Code"

        vStrsql = ""
        Try
            With myConn
                ' ConnectionString cannot be changed while the connection is open, so a connection
                ' left open earlier is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            vStrsql = "Select * From Arcode Where Arcode=" & vParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = vStrsql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Code", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read; HasRows then tells whether any row matched at
            ' all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The caption set here is what SaveData later passes to ChkMode to choose between
                ' adding and editing.
                Text = SetMode(mFormtext, "Edit")
                TxtArcode.Text = mySqldr.Item("Arcode")
                TxtArtitle.Text = mySqldr.Item("Artitle").ToString()
                TxtArname.Text = mySqldr.Item("Arname").ToString()
                TxtArcallname.Text = mySqldr.Item("Arcallname").ToString()
                ' Artype is stored starting at 1 while combo indexes start at 0, so Artype 2
                ' selects index 1.
                ComboArtype.SelectedIndex = CInt(mySqldr.Item("Artype")) - 1
                vArgroupcode = mySqldr.Item("Argroupcode").ToString()
                TxtAraddr1.Text = mySqldr.Item("Araddr1").ToString()
                TxtAraddr2.Text = mySqldr.Item("Araddr2").ToString()
                TxtArdocaddr1.Text = mySqldr.Item("Ardocaddr1").ToString()
                TxtArdocaddr2.Text = mySqldr.Item("Ardocaddr2").ToString()
                TxtAremail.Text = mySqldr.Item("Aremail").ToString()
                TxtArwebsite.Text = mySqldr.Item("Arwebsite").ToString()
                TxtArbirthday.Text = mySqldr.Item("Arbirthday").ToString()
                ' N, M and F map to indexes 0, 1 and 2; any other value leaves the previous
                ' selection in place.
                If mySqldr.Item("Arsex") = "N" Then
                    ComboArsex.SelectedIndex = 0
                ElseIf mySqldr.Item("Arsex") = "M" Then
                    ComboArsex.SelectedIndex = 1
                ElseIf mySqldr.Item("Arsex") = "F" Then
                    ComboArsex.SelectedIndex = 2
                End If

                ' The letters skip E, so "F" maps to index 4; unlisted letters leave the combo
                ' unchanged.
                If mySqldr.Item("Arlevel") = "A" Then
                    ComboArlevel.SelectedIndex = 0
                ElseIf mySqldr.Item("Arlevel") = "B" Then
                    ComboArlevel.SelectedIndex = 1
                ElseIf mySqldr.Item("Arlevel") = "C" Then
                    ComboArlevel.SelectedIndex = 2
                ElseIf mySqldr.Item("Arlevel") = "D" Then
                    ComboArlevel.SelectedIndex = 3
                ElseIf mySqldr.Item("Arlevel") = "F" Then
                    ComboArlevel.SelectedIndex = 4
                End If
                ComboArpricetype.Text = mySqldr.Item("Arpricetype")
                TxtArcreditmoney.Value = mySqldr.Item("Arcreditmoney")
                TxtArcreditday.Value = mySqldr.Item("Arcreditday")
                TxtArcomments.Text = mySqldr.Item("Arcomments").ToString()
                TxtArtaxid.Text = mySqldr.Item("Artaxid").ToString()
                TxtArbranchcode.Text = mySqldr.Item("Arbranchcode").ToString()
                TxtLatitude.Text = mySqldr.Item("Latitude").ToString()
                TxtLongitude.Text = mySqldr.Item("Longitude").ToString()
                ' A null picture clears the image box; otherwise the raw bytes are kept in
                ' mImmages and mBitConvert and decoded for display.
                If Not IsDBNull(mySqldr.Item("Arpicture")) Then
                    mImmages = mySqldr.Item("Arpicture")
                    mBitConvert = mySqldr.Item("Arpicture")
                    Arpicture.Image = ConvertToImage(mImmages)
                Else
                    Arpicture.Image = Nothing
                End If

                ' The reader is closed before the next command runs because the same connection is
                ' reused and can hold only one open reader.
                mySqldr.Close()

                vStrsql = "Select * From Argroupcode Where Argroupcode=" & vParam
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = vStrsql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Code", vArgroupcode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' The code and description are joined with " = ", so group G1 with description
                    ' Retail displays as "G1 = Retail".
                    ComboArgroupcode.Text = mySqldr.Item("Argroupcode") & " = " & mySqldr.Item("Argroupdes")
                End If
                mySqldr.Close()

                ' Fill runs on the connection that is already open and leaves it open, so both
                ' grid queries reuse it.
                vStrsql = "Select * From Arphone Where Arcode=" & vParam
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(vStrsql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(vStrsql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(vStrsql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Code", SeekCode)
                vDataSet = New DataSet
                myAdapter.Fill(vDataSet, "Arphone")
                GridControl.DataSource = vDataSet.Tables("Arphone")

                vStrsql = "Select * From Arcontact Where Arcode=" & vParam
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(vStrsql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(vStrsql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(vStrsql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Code", SeekCode)
                vDataSet = New DataSet
                myAdapter.Fill(vDataSet, "Arcontact")
                GridControlContact.DataSource = vDataSet.Tables("Arcontact")


                ' Both the found and not-found paths reach the closes below; closing an already
                ' closed reader or connection does nothing.
                myConn.Close()
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' The object must hold a byte array, or the CType cast throws. Image.FromStream needs its
    ''' stream for the whole life of the image, so the new Bitmap copy lets the stream and the
    ''' source image be disposed.
    ''' </summary>
    Private Shared Function ConvertToImage(ByVal imageObj As Object) As System.Drawing.Image
        Dim byteArr As Byte()
        byteArr = CType(imageObj, Byte())

        Dim MS As New System.IO.MemoryStream(byteArr)

        Using (MS)
            Using img As System.Drawing.Image = System.Drawing.Image.FromStream(MS)
                Return New System.Drawing.Bitmap(img)
            End Using
        End Using
    End Function
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub SaveData()
        ' Saving is skipped only when both the add and the edit flags are "N".
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If
        ' Only the "A" mode adds a new record; every other mode edits the existing one.
        If ChkMode(Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
End Class

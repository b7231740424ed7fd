' Edits a comma-separated language file kept in the application's Language folder, named by a
' shared form parameter read on load. On load it opens the configured database and queries
' Languagetemp to get the grid's six columns, then adds one grid row per file line. Users add,
' delete and filter rows in the grid. Saving clears the filters and rewrites the whole file from
' the grid rows, skipping rows that lack a type or a name. Function keys F2, F4, F7 and F9 call
' the same routines as the toolbar and Find button.
Imports DevExpress.XtraPrinting

' Code Update 01.10.2012
Public Class Frm_language

    ''' <summary>
    ''' File name without folder or extension, captured on load; ReadLangFile and SaveData both
    ''' build the path from it, so it must be set before ReadLangFile runs.
    ''' </summary>
    Dim mFilename As String = ""

    Private Sub Frm_language_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFilename = myFormParameterStrA
        Me.Text = Me.Text & " File name : " & myFormParameterStrA & " "
        ' Reset the shared parameter after copying it, so each value is consumed by one form only.
        myFormParameterStrA = ""

        ' Check Language 
        If myLanguage <> "TH" Then
            ' Any language setting other than TH switches the captions to English; under TH the
            ' existing captions are kept.
            ToolStripSave.Text = "Save (F2)"
            ToolStripSave.ToolTipText = "Save data"
            ToolStripClear.Text = "Clear (F4)"
            ToolStripClear.ToolTipText = "Clear text"
            ToolStripExit.Text = "Exit (F9)"
            ToolStripExit.ToolTipText = "Exit to main program"

            GroupBox.Text = "Find by"
            LbSeektopic.Text = "Find detail"
            BtnSeek.Text = "Find (F7)"
        End If


        ' Runs after mFilename is set, since the file path depends on it.
        Call ReadLangFile()

    End Sub

    Private Sub ReadLangFile()

        ' Picks the connection class from myDatabasetype: 0 OleDb, 1 SQL Server, 2 MySQL; any
        ' other value leaves myConn as it was.
        Select Case myDatabasetype
            Case Is = 0
                myConn = New OleDb.OleDbConnection
            Case Is = 1
                myConn = New SqlClient.SqlConnection
            Case Is = 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mySource As DataSet
        Dim myfile As String
        Dim myreaderfile As System.IO.StreamReader
        Dim myline As String
        Dim myarray As String()

        Dim myst As String = ""
        ' This query supplies the Languagetemp column layout the grid binds to; the rows added
        ' afterwards come from the file, not the database.
        myst = "Select * From Languagetemp  Where Objtype='BLANK' "

        Try
            With myConn
                ' A connection left open by earlier use is closed first, because the connection
                ' string can't be changed while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case Is = 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(myst, myConn)
                Case Is = 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(myst, myConn)
                Case Is = 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myst, myConn)
            End Select

            mySource = New DataSet
            myAdapter.Fill(mySource, "Languagetemp")
            ' Binding fixes the column names used below and in SaveData: Objtype, Objname,
            ' Objextension, ObjTH, ObjEN, ObjOT.
            GridControl.DataSource = mySource.Tables("Languagetemp")

            myfile = Application.StartupPath & "\Language\" & mFilename & ".ns"
            ' With no file the grid keeps only the query result; Exit Sub inside Try still runs
            ' Finally, which closes the connection.
            If Not (System.IO.File.Exists(myfile)) Then Exit Sub

            myreaderfile = System.IO.File.OpenText(myfile)
            Using myreaderfile
                myline = myreaderfile.ReadLine()
                While Not (myline Is Nothing)
                    ' A line needs at least six comma-separated fields; "LABEL,LbName,Text,a,b,c"
                    ' fills six trimmed cells and extra fields are ignored. Fewer fields raise an
                    ' index error that the Catch shows, and rows loaded before it stay in the
                    ' grid.
                    myarray = Split(myline, ",")
                    'Add row
                    With GridView
                        .AddNewRow()
                        .SetFocusedRowCellValue(.Columns("Objtype"), Trim(myarray(0)))
                        .SetFocusedRowCellValue(.Columns("Objname"), Trim(myarray(1)))
                        .SetFocusedRowCellValue(.Columns("Objextension"), Trim(myarray(2)))
                        .SetFocusedRowCellValue(.Columns("ObjTH"), Trim(myarray(3)))
                        .SetFocusedRowCellValue(.Columns("ObjEN"), Trim(myarray(4)))
                        .SetFocusedRowCellValue(.Columns("ObjOT"), Trim(myarray(5)))
                    End With
                    myline = myreaderfile.ReadLine()
                    ' Reading stops at the first blank line as well as at end of file, because
                    ' Trim of Nothing returns an empty string.
                    If Trim(myline).Length = 0 Then Exit While
                End While
                myreaderfile.Close()
            End Using
            GridView.MoveFirst()

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward with a simulated Tab, Up moves back with Shift+Tab; other
    ''' keys are checked against the function-key shortcuts.
    ''' </summary>
    Private Sub Frm_language_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Key Return = Key Tab , Key Down = Key Tab , Key Up = Shift + Key Tab

        ' Code Update 15.05.2013 Key Enter
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")

        Else
            If e.KeyCode = Keys.F2 Then
                Call SaveData()
            End If
            If e.KeyCode = Keys.F4 Then
                Call ClearText()
            End If
            If e.KeyCode = Keys.F7 Then
                Call SeekData()
            End If
            If e.KeyCode = Keys.F9 Then
                Call Close()
            End If
        End If

    End Sub


    Private Sub Frm_language_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Swallows the Enter character so it isn't passed on after KeyDown has already turned
            ' the key into a Tab.
            e.Handled = True
        End If
    End Sub

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        With GridView
            ' Each cell starts as an empty string, so every cell holds a string when SaveData
            ' trims it.
            .AddNewRow()
            .SetFocusedRowCellValue(.Columns("Objtype"), "")
            .SetFocusedRowCellValue(.Columns("Objname"), "")
            .SetFocusedRowCellValue(.Columns("Objextension"), "")
            .SetFocusedRowCellValue(.Columns("ObjTH"), "")
            .SetFocusedRowCellValue(.Columns("ObjEN"), "")
            .SetFocusedRowCellValue(.Columns("ObjOT"), "")
        End With
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        ' Only the focused row is removed; the file changes only when SaveData runs.
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub SaveData()

        ' Filters are cleared first so RowCount and MoveNext cover every row; rows hidden by a
        ' filter would otherwise be left out of the rewritten file.
        Call ClearFilter()

        Dim myfile As String
        myfile = Application.StartupPath & "\Language\" & mFilename & ".ns"

        Try
        ' CreateText creates or overwrites the file; if the Language folder is missing the
        ' exception is shown by the Catch.
        Using mywriterfile As System.IO.StreamWriter = System.IO.File.CreateText(myfile)
            Dim strObjtype As String = ""
            Dim strobjname As String = ""
            Dim strobjextension As String = ""
            Dim strobjTH As String = ""
            Dim strobjEN As String = ""
            Dim strobjOT As String = ""
            With GridView
                .MoveFirst()
                ' Visits each row by moving the focus and reading the focused row's cells, which
                ' leaves the focus on the last row.
                For I As Integer = 0 To GridView.RowCount - 1
                    strObjtype = Trim(.GetFocusedRowCellValue("Objtype"))
                    strobjname = Trim(.GetFocusedRowCellValue("Objname"))
                    strobjextension = Trim(.GetFocusedRowCellValue("Objextension"))
                    strobjTH = Trim(.GetFocusedRowCellValue("ObjTH"))
                    strobjEN = Trim(.GetFocusedRowCellValue("ObjEN"))
                    strobjOT = Trim(.GetFocusedRowCellValue("ObjOT"))
                    ' A row with an empty Objtype or Objname, such as an untouched row from
                    ' BtnAddItem, is not written. Values are written unquoted, so a value
                    ' containing a comma reads back as extra fields.
                    If (strObjtype.Length > 0) And (strobjname.Length > 0) Then
                        mywriterfile.WriteLine(strObjtype & "," & strobjname & "," & strobjextension & "," _
                                        & strobjTH & "," & strobjEN & "," & strobjOT)
                    End If
                    .MoveNext()
                Next
            End With
        End Using
        Catch ex As Exception
            MessageBox.Show("Error ! " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub SeekData()

        Call ClearFilter()
        ' After clearing, an empty grid needs no filter.
        If GridView.RowCount = 0 Then Exit Sub

        ' Each block replaces ActiveFilterString, so one column is filtered at a time. Quotes are
        ' doubled for the criteria syntax: typing O'Hara under Objname gives [Objname] LIKE
        ' '%O''Hara%', matching any row whose name contains O'Hara.
        If RadioButton1.Checked = True Then
            ' DisplayText mode compares the text shown in the cell rather than the stored value.
            GridView.Columns("Objtype").FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
            GridView.ActiveFilterString = "[Objtype] LIKE '%" + Trim(TxtSeek.Text).Replace("'", "''") + "%'"
        End If
        If RadioButton2.Checked = True Then
            GridView.Columns("Objname").FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
            GridView.ActiveFilterString = "[Objname] LIKE '%" + Trim(TxtSeek.Text).Replace("'", "''") + "%'"
        End If
        If RadioButton3.Checked = True Then
            GridView.Columns("Objextension").FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
            GridView.ActiveFilterString = "[Objextension] LIKE '%" + Trim(TxtSeek.Text).Replace("'", "''") + "%'"
        End If
        If RadioButton4.Checked = True Then
            GridView.Columns("ObjTH").FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
            GridView.ActiveFilterString = "[ObjTH] LIKE '%" + Trim(TxtSeek.Text).Replace("'", "''") + "%'"
        End If
        If RadioButton5.Checked = True Then
            GridView.Columns("ObjEN").FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
            GridView.ActiveFilterString = "[ObjEN] LIKE '%" + Trim(TxtSeek.Text).Replace("'", "''") + "%'"
        End If
        If RadioButton6.Checked = True Then
            GridView.Columns("ObjOT").FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
            GridView.ActiveFilterString = "[ObjOT] LIKE '%" + Trim(TxtSeek.Text).Replace("'", "''") + "%'"
        End If
     
    End Sub

    Private Sub ClearFilter()

        ' Assigning a new empty ColumnFilterInfo removes the filter on each of the six columns,
        ' undoing what SeekData set.
        GridView.Columns("Objtype").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo
        GridView.Columns("Objname").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo
        GridView.Columns("Objextension").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo
        GridView.Columns("ObjTH").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo
        GridView.Columns("ObjEN").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo
        GridView.Columns("ObjOT").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo
     
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        Call ClearFilter()
        ' Only the filter and the search box are reset; the grid rows and the file are untouched.
        TxtSeek.Text = ""
    End Sub

End Class

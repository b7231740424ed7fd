' Handles cell edits in the tool grid. Editing a tool code looks the tool up in the database and
' fills the focused row. Editing the location or serial number hands the value to other routines.
' Editing quantity or cost recalculates the cut quantity and the totals through CalTempall. The
' shared flag mChkLoop must be True for the change handler to act, so code that writes cells
' clears it first to keep those writes from re-entering the handler. myDatabasetype picks the
' OleDb, SqlClient or MySql classes, with "?" placeholders for the first and named parameters for
' the others.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_opentool
    Inherits System.Windows.Forms.Form

    Private Sub GridView_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        Dim mToolcode As String
        Dim mLocationcode As String
        Dim mSN As String
        Dim mQuan As Decimal
        Dim mToolcut As Decimal
        Dim mCutquan As Decimal

        ' Lookups and dialog results set mChkLoop to False before writing cells. Without this
        ' exit, each SetFocusedRowCellValue would raise this event again and start nested lookups.
        If mChkLoop = False Then Exit Sub

        If e.Column.Name = "Toolcode" Then
            ' A null or DBNull value becomes an empty string, which ShowSeekToolcode ignores. A
            ' value that trims to "-" skips the lookup altogether.
            mToolcode = If(e.Value Is Nothing OrElse IsDBNull(e.Value), "", CStr(e.Value))
            If Trim(mToolcode) = "-" Then
                Exit Sub
            End If

            Call ShowSeekToolcode(mToolcode)
        End If

        If e.Column.Name = "Locationmain" Then
            mLocationcode = e.Value
            Call ShowLocationfirst(mLocationcode)
        End If

        If e.Column.Name = "SN" Then
            mSN = e.Value
            Call ShowToolSN(mSN)
            Call CheckDupSN()
        End If

        If e.Column.Name = "Quan" Then
            ' A serial-numbered tool is issued one piece per row, so a larger Quan is forced back
            ' to 1, which recalculates the cut quantity from 1.
            If GridView.GetFocusedRowCellValue("Toolsntype") = "Y" Then
                If CDec(GridView.GetFocusedRowCellValue("Quan")) > 1 Then
                    MessageBox.Show(mChkSNQuan, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
                    Me.KeyPreview = False
                    Exit Sub
                End If
            End If
            mToolcut = GridView.GetFocusedRowCellValue("Toolcut")
            mQuan = GridView.GetFocusedRowCellValue("Quan")

            ' For example, a Toolcut of 2.5 and a Quan of 4 give a Cutquan of 10.
            mCutquan = mQuan * mToolcut

            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mCutquan)
            Call CalTempall()
        End If

        If e.Column.Name = "Cost" Then
            Call CalTempall()
        End If
    End Sub


    ''' <summary>
    ''' Queries View_toollocationcount for the code, limited to Toolitem=1, and copies the first
    ''' matching row into the focused grid row. It resets Quan to 1 and Cutquan to Toolcut. For a
    ''' serial-numbered tool (Toolsntype "Y"), a second query on View_toolsn takes the first
    ''' available serial at the tool's main location. An unknown code blanks the row instead.
    ''' </summary>
    Private Sub ShowSeekToolcode(ByVal SeekCode As String)
        Dim dsData As DataSet
        Dim mySqlstr As String
        Dim myOdrOle As OleDb.OleDbDataReader
        Dim myOdrSql As SqlClient.SqlDataReader
        Dim myOdrMysql As MySqlDataReader
        Dim myChkLocation As String
        Dim mParamToolcode As String
        Dim mParamLocation As String

        ' An empty code returns before mChkLoop is changed, so the flag keeps its current value.
        If SeekCode.Length = 0 Then Exit Sub

        ' Clearing the flag here makes the change handler ignore the many cell writes below. The
        ' Finally block sets it back on both success and error.
        mChkLoop = False
        Select Case myDatabasetype
            Case 0 '0=Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 '1=SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2 '2=MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mySqlstr = ""

        ' OleDb binds "?" placeholders by position, so parameters must be added in the same order
        ' as their placeholders appear in the SQL.
        If myDatabasetype = 0 Then
            mParamToolcode = "?"
            mParamLocation = "?"
        Else
            mParamToolcode = "@Toolcode"
            mParamLocation = "@Locationcode"
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            mySqlstr = "Select * From View_toollocationcount Where Toolcode=" & mParamToolcode
            mySqlstr = mySqlstr & " And  Toolitem=1"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue(mParamToolcode, SeekCode)
                mySqldr = .ExecuteReader
            End With

            ' Read is called once, so only the first matching row is used. HasRows tells whether
            ' the query returned anything at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), mySqldr.Item("Toolcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Tooldes"), mySqldr.Item("Tooldes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), mySqldr.Item("Toolitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), mySqldr.Item("Usecount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationmain"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), mySqldr.Item("Toolcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolsntype"), mySqldr.Item("Toolsntype"))
                ' Cutquan is set straight to Toolcut because Quan is 1. The Quan branch of the
                ' handler is suppressed here and will not recompute it.
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), CDec(mySqldr.Item("Toolcut")))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), CDec(mySqldr.Item("Cost")))
                ' The location is saved before the reader is closed, because the serial query
                ' needs it and the command runs again on the same connection.
                myChkLocation = mySqldr.Item("Locationmain")

                If mySqldr.Item("Toolsntype") = "Y" Then
                    mySqldr.Close()

                    mySqlstr = "Select  *  From View_toolsn  WHERE  Toolcode=" & mParamToolcode & " "
                    mySqlstr = mySqlstr & " And Locationcode=" & mParamLocation & " "
                    mySqlstr = mySqlstr & " And SNStatus='Y'"
                    ' Ordering by SN makes the single Read pick the lowest available serial
                    ' number.
                    mySqlstr = mySqlstr & " Order by SN"


                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlstr
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue(mParamToolcode, SeekCode)
                        .Parameters.AddWithValue(mParamLocation, myChkLocation)
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mySqldr.Item("SN"))
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationcode"))
                    Else
                        ' When no serial with SNStatus 'Y' exists at that location, only SN and
                        ' location are cleared. The tool fields filled above stay.
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")

                    End If
                    mySqldr.Close()
                End If

            Else
                ' No match clears every tool field and zeroes Toolitem, Toolcut, Quan, Cutquan and
                ' Cost.
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Tooldes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolsntype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)

            End If


            ' Totals are recalculated once, after all cells are set, because the handler did not
            ' react to the individual writes.
            Call CalTempall()

            myConn.Close()

            mChkLoop = True

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' Shows the tool search dialog modally. Its result comes back through the shared
    ''' myFormParameterStrA, B and C, which are read only after ShowDialog returns.
    ''' </summary>
    Private Sub RpToolcode_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpToolcode.ButtonClick
        Dim mFrm_seektooldata As New Frm_seektooldata
        mFrm_seektooldata.Location = New System.Drawing.Point(129, 101)
        mFrm_seektooldata.ShowDialog(Me)

        Call ShowToolcode(myFormParameterStrA, myFormParameterStrB, myFormParameterStrC)
        ' Only a non-empty first result is written into the Toolcode cell.
        If myFormParameterStrA.Length > 0 Then
            ' With the flag cleared, this write does not trigger the change handler's database
            ' lookup for the same code.
            mChkLoop = False
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), myFormParameterStrA)

            mChkLoop = True
        End If


    End Sub

    ''' <summary>
    ''' Pre-fills the location dialog with the focused row's tool code, description, count, cut and
    ''' serial type. After the dialog closes, myFormParameterStrA is passed to ShowLocationcode.
    ''' Unlike the tool-code button, it has no empty check here.
    ''' </summary>
    Private Sub RpLocationmain_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpLocationmain.ButtonClick
        Dim mFrm_seektoollocation As New Frm_seektoollocation
        mFrm_seektoollocation.Location = New System.Drawing.Point(129, 101)

        mFrm_seektoollocation.TxtToolcode.Text = GridView.GetFocusedRowCellValue("Toolcode")
        mFrm_seektoollocation.TxtTooldes.Text = GridView.GetFocusedRowCellValue("Tooldes")
        mFrm_seektoollocation.TxtToolcount.Text = GridView.GetFocusedRowCellValue("Toolcount")
        mFrm_seektoollocation.mToolcut = GridView.GetFocusedRowCellValue("Toolcut")
        mFrm_seektoollocation.mToolsntype = GridView.GetFocusedRowCellValue("Toolsntype")

        mFrm_seektoollocation.ShowDialog(Me)
        Call ShowLocationcode(myFormParameterStrA)
    End Sub

End Class

' Fills the sale form from the database: it proposes the next document number from a running
' counter, and loads a stored sale's header, detail lines and payment lines by document number.
' Each database routine picks the OleDb, SqlClient or MySql classes by myDatabasetype and opens
' myConn with myStrConn. They share the myConn, myCmd and mySqldr fields, so each routine closes
' them before another one reuses them. A lookup starts either when a code box loses focus or from
' a modal seek dialog that returns the chosen code in myFormParameterStrA.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the next document number from the first row of Docno: the Saledocref prefix followed
    ''' by RunDigit of Saledocrun plus one. For example, a stored run of 41 gives the prefix
    ''' followed by RunDigit(42). The counter itself is not written back here.
    ''' </summary>
    Private Sub Rundoc()
        ' Declare variable and constant.
        Select Case myDatabasetype
            ' New provider objects are created on every call, so no command parameters or state
            ' are carried over from earlier calls.
            Case DatabaseType.Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim myDs As DataSet
        Dim mySQL As String = ""
        Try

            'Start Connect Data 
            With myConn
                ' ConnectionString can only be set while the connection is closed, so an open
                ' connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'End Connect Data 


            'Query database
            mySQL = "Select * From Docno"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            'Move record.
            mySqldr.Read()
            ' Only the first row is used. When Docno is empty, TxtDocno keeps whatever it already
            ' held.
            If mySqldr.HasRows = True Then
                TxtDocno.Text = mySqldr.Item("Saledocref") & RunDigit(mySqldr.Item("Saledocrun") + 1)
                myConn.Close()
            End If
            mySqldr.Close()
            myConn.Close()


        Catch ex As Exception
            ' Any failure, such as a bad connection string or a missing column, is shown as a
            ' warning prefixed with mErrorMsg rather than raised.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the document number box reloads that sale. An empty box is skipped.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then
            Call ShowSale(TxtDocno.Text)
        End If
    End Sub

    Private Sub BtnSeekcode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeekcode.Click

        'Create Instance of form Frm_seeksale.
        Dim mySEEK As New Frm_seeksale
        ' The dialog is modal, so the code below runs only after it closes. By then
        ' myFormParameterStrA holds the code that was picked.
        mySEEK.Location = New Point(129, 101)
        mySEEK.ShowDialog(Me)

        ' Blank or whitespace-only text counts as no choice, but the untrimmed value is what is
        ' passed on.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowSale(myFormParameterStrA)
        End If

    End Sub

    ''' <summary>
    ''' Loads one sale into the form and switches the title to edit mode. If no header row matches,
    ''' the controls and both grids keep their previous contents.
    ''' </summary>
    Private Sub ShowSale(ByVal SeekCode As String)

        Dim myDs As DataSet
        Dim mySQL As String
        Dim myi As Integer
        'Check value
        If (SeekCode.Length = 0) Then
            Return
        End If
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mySQL = ""


        Try
            'Start Connect Data 
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'End Connect Data 


            'Start Qeury Master Data 
            'Query database
            mySQL = "Select * From Salehead Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                ' The document number goes in as a parameter rather than being joined into the SQL
                ' text.
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = mySqldr.Item("Docno")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtTimes.Text = mySqldr.Item("Times")
                TxtArcode.Text = mySqldr.Item("Arcode")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtAraddr1.Text = mySqldr.Item("Araddr1")
                TxtAraddr2.Text = mySqldr.Item("Araddr2")
                TxtArtel.Text = mySqldr.Item("Artel")
                TxtArfax.Text = mySqldr.Item("Arfax")
                TxtArtaxid.Text = mySqldr.Item("Artaxid")
                TxtArbranchcode.Text = mySqldr.Item("Arbranchcode")
                ComboArpricetype.Text = mySqldr.Item("Arpricetype")
                ' Saletype and Taxtype are stored starting at 1, while combo indexes start at 0,
                ' so a stored Saletype of 1 selects item 0.
                ComboSaletype.SelectedIndex = mySqldr.Item("Saletype") - 1
                TxtDateline.DateTime = mySqldr.Item("Dateline")
                TxtSendday.DateTime = mySqldr.Item("Sendday")
                ComboTaxtype.SelectedIndex = mySqldr.Item("Taxtype") - 1
                TxtTaxdoc.Text = mySqldr.Item("Taxdoc")
                TxtTaxrate.Value = mySqldr.Item("Taxrate")
                TxtTotalamount.Value = mySqldr.Item("Totalamount")
                TxtReducepercent.Value = mySqldr.Item("Reducepercent")
                TxtTotalreduce.Value = mySqldr.Item("Totalreduce")
                TxtTotalall.Value = mySqldr.Item("Totalall")
                TxtTotaltrade.Value = mySqldr.Item("Totaltrade")
                TxtTotaltax.Value = mySqldr.Item("Totaltax")
                TxtComments.Text = mySqldr.Item("Comments")
                TxtSalecode.Text = mySqldr.Item("Salecode")
                TxtSalename.Text = mySqldr.Item("Salename")

                ' The reader must be closed before the adapters run their queries on the same
                ' myConn, because SqlClient (without MARS) and MySql allow only one open reader
                ' per connection.
                mySqldr.Close()
                'End Qeury Master Data 

                'Start Qeury Detail Data 

                'Query database
                mySQL = "Select * From Saledetail Where Docno=@Docno Order By Item"
                Select Case myDatabasetype
                    Case DatabaseType.Access
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                    Case DatabaseType.SqlServer
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                    Case DatabaseType.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
                End Select
                ' The adapter's command is newly built, so the parameter has to be added to it
                ' separately.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                myDs = New DataSet
                myAdapter.Fill(myDs, "Saledetail")
                ' A new DataSet is made for each load, so the grid shows only this document's
                ' lines, ordered by Item.
                GridControl.DataSource = myDs.Tables("Saledetail")

                'End Qeury Detail Data 

                'Start Qeury Detail Data (Saletype -05 Salepay)
                'Query database
                mySQL = "Select * From Salepay Where Docno=@Docno Order By Item"
                Select Case myDatabasetype
                    Case DatabaseType.Access
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                    Case DatabaseType.SqlServer
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                    Case DatabaseType.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                myDs = New DataSet
                myAdapter.Fill(myDs, "Salepay")
                ' Payment lines are bound to their own grid in the same way, again ordered by
                ' Item.
                GridControlSalepay.DataSource = myDs.Tables("Salepay")

                'End Qeury Detail Data 


            End If
            ' On the no-row path this is the only place the reader is closed. Calling Close again
            ' on a reader that is already closed has no effect.
            mySqldr.Close()
            myConn.Close()


        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Leaving a non-empty customer code box hands the code to ShowArcode.
    ''' </summary>
    Private Sub TxtArcode_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtArcode.Leave
        If TxtArcode.Text.Length > 0 Then
            Call ShowArcode(TxtArcode.Text)
        End If
    End Sub

    Private Sub BtnSeekAr_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeekAr.Click
        'Create Instance of form Frm_seekarcode.
        Dim mySEEK As New Frm_seekarcode
        mySEEK.Location = New Point(129, 101)
        ' Same modal seek pattern as BtnSeekcode_Click, with the chosen customer code passed to
        ' ShowArcode.
        mySEEK.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowArcode(myFormParameterStrA)
        End If
    End Sub
End Class

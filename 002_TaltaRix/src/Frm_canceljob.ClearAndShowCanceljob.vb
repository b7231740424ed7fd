' Manages the cancel-job form's record lifecycle: it resets the fields for a new entry, proposes
' the next document number from the Docno table, and loads an existing Canceljob row into the
' controls by document number. Lookups start when the document-number or location box loses focus,
' or after a seek dialog closes and its code is read from myFormParameterStrA. Each database
' routine reuses the shared myConn and myCmd, picks the command class from myDatabasetype (0
' OleDb, 1 SqlClient, 2 MySQL), and closes the connection before it returns. SetMode switches the
' caption between Add and Edit.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient


Partial Public Class Frm_canceljob
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets every control to its new-record default. mChkLoop is False while the assignments run
    ''' and becomes True again only after focus moves to TxtDocno, so it is False during any event
    ''' these assignments raise.
    ''' </summary>
    Private Sub ClearText()

        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False

        TxtDocno.Text = ""
        ' Date and time default to the current moment rather than being left blank.
        TxtDays.DateTime = Date.Now
        TxtTimes.Text = TimenowPlus()
        ComboJobstatus.SelectedIndex = 0
        ' The job description gets the preset text in mJobdes1 instead of an empty string.
        TxtJobdescript.Text = mJobdes1
        TxtMachinelocationcode.Text = ""
        TxtMachinelocationdes.Text = ""
        TxtCancelcode.Text = ""
        TxtCanceldes1.Text = ""
        TxtCanceldes2.Text = ""
        TxtComments.Text = ""
        TxtJobNo.Text = ""
        ComboServicetype.SelectedIndex = 0
        TxtArcode.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtArtel.Text = ""
        TxtArfax.Text = ""
        TxtArmobile.Text = ""
        TxtPdcode.Text = ""
        TxtBrandcode.Text = ""
        TxtPdclass.Text = ""
        TxtMachineno.Text = ""
        TxtErrorcode.Text = ""
        TxtErrdes1.Text = ""
        TxtErrdes2.Text = ""
        TxtErrdes3.Text = ""
        TxtErrdes4.Text = ""
        TxtAccessory1.Text = ""
        TxtAccessory2.Text = ""
        TxtMachineENV1.Text = ""
        TxtMachineENV2.Text = ""
        ' The person fields default to the logged-in user's code and name.
        TxtPersoncode.Text = myUserCode
        TxtPersonname.Text = myUserName
        ComboCustomerpickup.SelectedIndex = 0

        ' "N" means the document number was not generated by Rundoc. BtnAutorun_Click sets it to
        ' "Y".
        mChkrundoc = "N"
        TxtDocno.Focus()

        mChkLoop = True

    End Sub

    Private Sub BtnAutorun_Click(sender As Object, e As EventArgs) Handles BtnAutorun.Click

        Me.Text = SetMode(mFormtext, "Add")

        mChkrundoc = "Y"
        Rundoc()

    End Sub

    ''' <summary>
    ''' Proposes the next cancel-job number from the first Docno row: the Canceljobdocref prefix
    ''' followed by RunDigit of Canceljobdocrun + 1. For example, a stored run of 41 gives the
    ''' prefix plus RunDigit(42). The counter is only read here, not written back.
    ''' </summary>
    Private Sub Rundoc()

        Select Case myDatabasetype
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New SqlClient.SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select

        ' When numbering is turned off, the routine stops here, after the command is created but
        ' before the connection is touched.
        If myRunDoc = "N" Then Exit Sub
        Dim mSql As String
        Try
            With myConn
                ' ADO.NET refuses a ConnectionString change on an open connection, so an open
                ' connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' If Docno is empty, Read finds no row and TxtDocno keeps its current text.
            If mySqldr.HasRows = True Then
                TxtDocno.Text = mySqldr("Canceljobdocref") & RunDigit(mySqldr("Canceljobdocrun") + 1)
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the box with any text loads the matching record. An empty box is ignored.
    ''' </summary>
    Private Sub TxtDocno_Leave(sender As Object, e As EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then
            ShowCanceljob(TxtDocno.Text)
        End If
    End Sub

    Private Sub BtnSeekcode_Click(sender As Object, e As EventArgs) Handles BtnSeekcode.Click
        Dim FormSeekID As New Frm_seekcanceljob
        FormSeekID.Location = New Point(129, 101)
        FormSeekID.ShowDialog(Me)
        FormSeekID.Dispose()
        ' The value left in myFormParameterStrA is passed on. If it is empty, ShowCanceljob
        ' returns without querying.
        ShowCanceljob(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Loads the Canceljob row whose Docno equals SeekCode and switches the form to Edit mode. If
    ''' no row matches, the controls and the caption stay as they were.
    ''' </summary>
    Private Sub ShowCanceljob(SeekCode As String)

        Select Case myDatabasetype
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New SqlClient.SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select

        Try

            ' This check runs before the connection is opened, so an empty code causes no database
            ' work.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim mSql As String

            ' OleDb binds parameters by position through "?". SqlClient and MySQL need the named
            ' @Docno placeholder.
            If myDatabasetype = 0 Then
                mSql = "Select * From Canceljob " _
                     & "Where Docno=?"
            Else
                mSql = "Select * From Canceljob " _
                     & "Where Docno=@Docno"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                ' myCmd is recreated at the top of each call, so parameters from an earlier lookup
                ' do not build up.
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = mySqldr("Docno")
                TxtDays.DateTime = mySqldr("Days")
                TxtTimes.Text = mySqldr("Times")
                ' Setting Text on a combo selects the item with matching text. The same applies to
                ' Customerpickup.
                ComboJobstatus.Text = mySqldr("Jobstatus")
                TxtJobdescript.Text = mySqldr("Jobdescript")
                TxtMachinelocationcode.Text = mySqldr("Machinelocationcode")
                TxtMachinelocationdes.Text = mySqldr("Machinelocationdes")
                TxtCancelcode.Text = mySqldr("Cancelcode")
                TxtCanceldes1.Text = mySqldr("Canceldes1")
                TxtCanceldes2.Text = mySqldr("Canceldes2")
                TxtComments.Text = mySqldr("Comments")
                TxtJobNo.Text = mySqldr("JobNo")
                ' Servicetype is stored 1-based and the combo index is 0-based: a stored 1 selects
                ' index 0.
                ComboServicetype.SelectedIndex = CInt(mySqldr("Servicetype")) - 1
                TxtArcode.Text = mySqldr("Arcode")
                TxtArtitle.Text = mySqldr("Artitle")
                TxtArname.Text = mySqldr("Arname")
                TxtAraddr1.Text = mySqldr("Araddr1")
                TxtAraddr2.Text = mySqldr("Araddr2")
                TxtArtel.Text = mySqldr("Artel")
                TxtArfax.Text = mySqldr("Arfax")
                TxtArmobile.Text = mySqldr("Armobile")
                TxtPdcode.Text = mySqldr("Pdcode")
                TxtBrandcode.Text = mySqldr("Brandcode")
                TxtPdclass.Text = mySqldr("Pdclass")
                TxtMachineno.Text = mySqldr("Machineno")
                TxtErrorcode.Text = mySqldr("Errorcode")
                TxtErrdes1.Text = mySqldr("Errdes1")
                TxtErrdes2.Text = mySqldr("Errdes2")
                TxtErrdes3.Text = mySqldr("Errdes3")
                TxtErrdes4.Text = mySqldr("Errdes4")
                TxtAccessory1.Text = mySqldr("Accessory1")
                TxtAccessory2.Text = mySqldr("Accessory2")
                TxtMachineENV1.Text = mySqldr("MachineENV1")
                TxtMachineENV2.Text = mySqldr("MachineENV2")
                TxtPersoncode.Text = mySqldr("Personcode")
                TxtPersonname.Text = mySqldr("Personname")
                ComboCustomerpickup.Text = mySqldr("Customerpickup")

                mySqldr.Close()
            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Looks up the location description when the code box is left non-empty.
    ''' </summary>
    Private Sub TxtMachinelocationcode_Leave(sender As Object, e As EventArgs) Handles TxtMachinelocationcode.Leave
        If TxtMachinelocationcode.Text.Length > 0 Then
            ShowMachinelocationcode(TxtMachinelocationcode.Text)
        End If
    End Sub

    Private Sub BtnSeekMachine_Click(sender As Object, e As EventArgs) Handles BtnSeekMachine.Click
        Dim FormSeek As New Frm_seekmachinelocationcode
        FormSeek.Location = New Point(129, 101)
        FormSeek.ShowDialog(Me)
        ' The code left in myFormParameterStrA after the dialog closes is looked up.
        ShowMachinelocationcode(myFormParameterStrA)
    End Sub


End Class

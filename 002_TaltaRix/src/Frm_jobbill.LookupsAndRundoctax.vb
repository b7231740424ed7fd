' Looks up single records from the Errorcode and Machinelocationcode tables by code and copies
' their fields into the form's text boxes. It also builds the next service tax document number
' from the Docno table. Each routine picks a command class from myDatabasetype (0 OleDb, 1 SQL
' Server, 2 MySQL), reopens the shared myConn with myStrConn, reads one row through mySqldr and
' closes the connection, showing any error in a message box. The two lookups clear mChkLoop while
' they run and set it back in Finally. The seek buttons open a modal search dialog, then pass
' whatever myFormParameterStrA holds to a lookup.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the error code box and its four description boxes from the row matching SeekCode, or
    ''' blanks all five when nothing matches, so an unknown typed code is wiped.
    ''' </summary>
    Private Sub ShowErrorcode(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDbCommand
            Case 1
                myCmd = New SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select

        Dim SqlCmd As String

        Try

            ' An empty code returns before the connection is opened, yet Finally still runs and
            ' sets mChkLoop back to True.
            If SeekCode.Length = 0 Then Exit Sub
            mChkLoop = False
            With myConn
                ' Closing first lets ConnectionString be reassigned, which an open ADO.NET
                ' connection refuses.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds parameters by position with ?, while SqlClient and MySQL bind by the
            ' @SeekCode name, so the same AddWithValue call serves all three providers.
            If myDatabasetype = 0 Then
                SqlCmd = "Select  *  From Errorcode  WHERE  Errorcode=?"
            Else
                SqlCmd = "Select  *  From Errorcode  WHERE  Errorcode=@SeekCode"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlCmd
                .Connection = myConn
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With

            'ReadSearch
            mySqldr.Read()

            ' Read is called once, so only the first matching row is used; HasRows tells whether
            ' any row came back at all.
            If mySqldr.HasRows = True Then

                TxtErrorcode.Text = mySqldr.Item("Errorcode")
                TxtErrdes1.Text = mySqldr.Item("Errdes1")
                TxtErrdes2.Text = mySqldr.Item("Errdes2")
                TxtErrdes3.Text = mySqldr.Item("Errdes3")
                TxtErrdes4.Text = mySqldr.Item("Errdes4")
            Else
                TxtErrorcode.Text = ""
                TxtErrdes1.Text = ""
                TxtErrdes2.Text = ""
                TxtErrdes3.Text = ""
                TxtErrdes4.Text = ""
            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub


    ''' <summary>
    ''' Only a non-empty entry is looked up; the lookup then replaces it with the stored code and
    ''' description, or clears both when the code is not found.
    ''' </summary>
    Private Sub TxtMachinelocationcode_Leave(sender As System.Object, e As System.EventArgs) Handles TxtMachinelocationcode.Leave
        If TxtMachinelocationcode.Text.Length > 0 Then
            ShowMachinelocation(TxtMachinelocationcode.Text)
        End If

    End Sub


    Private Sub BtnSeekMachine_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekMachine.Click
        Dim GetFrmSeek As New Frm_seekmachinelocationcode

        With GetFrmSeek
            .Location = New Point(129, 101)
            .ShowDialog(Me)
        End With

        ' myFormParameterStrA is read after the modal dialog closes; if it is empty,
        ' ShowMachinelocation returns without changing either box.
        ShowMachinelocation(myFormParameterStrA)
    End Sub

    Private Sub ShowMachinelocation(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDbCommand
            Case 1
                myCmd = New SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select

        Dim SqlCmd As String

        Try

            If SeekCode.Length = 0 Then Exit Sub
            mChkLoop = False
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If myDatabasetype = 0 Then
                SqlCmd = "Select  *  From Machinelocationcode  WHERE  Machinelocationcode =?"
            Else
                SqlCmd = "Select  *  From Machinelocationcode  WHERE  Machinelocationcode =@SeekCode"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlCmd
                .Connection = myConn
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With

            'ReadSearch
            mySqldr.Read()

            If mySqldr.HasRows = True Then

                TxtMachinelocationcode.Text = mySqldr.Item("Machinelocationcode")
                TxtMachinelocationdes.Text = mySqldr.Item("Machinelocationdes")

            Else
                TxtMachinelocationcode.Text = ""
                TxtMachinelocationdes.Text = ""

            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub


    Private Sub BtnCalc_Click(sender As System.Object, e As System.EventArgs) Handles BtnCalc.Click
        Call CalTaxPaytype()
    End Sub

    ''' <summary>
    ''' mChkruntax is set to Y before the number is generated.
    ''' </summary>
    Private Sub BtnAutorunTax_Click(sender As System.Object, e As System.EventArgs) Handles BtnAutorunTax.Click
        mChkruntax = "Y"
        Call Rundoctax()
    End Sub

    ''' <summary>
    ''' Proposes the next service tax document number by joining a prefix from the first Docno row
    ''' with RunDigit of its run counter plus one; Docno is only read, never written.
    ''' </summary>
    Private Sub Rundoctax()

        Select Case myDatabasetype
            Case 0
                myCmd = New OleDbCommand
            Case 1
                myCmd = New SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select

        Dim SqlCmd As String

        ' When myRunDoc is N nothing is generated and the connection is not touched.
        If myRunDoc = "N" Then
            Exit Sub
        End If

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            SqlCmd = "Select * From Docno"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlCmd
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            'ReadSearch
            mySqldr.Read()

            ' If Docno has no rows, TxtServicetaxdoc keeps its current text.
            If mySqldr.HasRows = True Then
                ' A tax type whose text starts with 3 takes the temporary reference and counter;
                ' any other type takes the service tax ones. For example, a stored
                ' Servicetaxdocrun of 41 passes 42 to RunDigit.
                If Mid(ComboTaxtype.Text, 1, 1) = "3" Then
                    TxtServicetaxdoc.Text = mySqldr.Item("Servicetempdocref") & RunDigit(mySqldr.Item("Servicetempdocrun") + 1)
                Else
                    TxtServicetaxdoc.Text = mySqldr.Item("Servicetaxdocref") & RunDigit(mySqldr.Item("Servicetaxdocrun") + 1)
                End If
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeekJobno_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekJobno.Click
        Dim GetFrmSeek As New Frm_seekjob
        With GetFrmSeek
            .Location = New Point(129, 101)
            ' The calling form's name is handed to the search dialog through its TxtChkFrm box.
            .TxtChkFrm.Text = Me.Name
            .ShowDialog(Me)
        End With
        ' ShowJob receives whatever myFormParameterStrA holds once the dialog closes.
        ShowJob(myFormParameterStrA)
    End Sub

End Class

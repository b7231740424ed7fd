' The main window's commands and the program's forms open: every command,
' clicked as the user clicks it, opens its form with no error, and every form class opens through
' its own constructor and Load.
Imports System.Reflection
Imports DevComponents.DotNetBar
Imports Xunit

Public Class StartupTests

    ''' <summary>What Frm_login and Frm_unregister show under Mono, whose WMI is not implemented.</summary>
    Private Const NoWmi As String = "Error : The method or operation is not implemented."

    ''' <summary>
    ''' Each command and the form it opens in the main window: an item of a ribbon button's drop-down is clicked after
    ''' its button (the drop-down open), the others (start menu, control buttons, quick bar) directly.
    ''' Frm_login and Frm_setlanguage are modal and handled in their own loop (the login shows NoWmi
    ''' under Mono). Left out: the exits (ButtonItemExit, ControlBtnExit) and the hide to tray
    ''' (ControlBtnHide); the outside programs (ButtonItemHelp and ControlBtnHelp open Help.pdf,
    ''' ButtonItemWeb and BtnQWeb a URL, ToolsBtnBackup runs Backup\MySqlBackup.exe on the MySQL
    ''' branch); ButtonItemUnregis (hidden, user NS only) and ButtonItemColor (a theme, no form).
    ''' </summary>
    <Fact>
    Public Sub EveryMenuCommandOpensItsFormWithoutAnError()
        Dim commands = ("mnuArgroupcode Frm_argroupcode mnuArcode Frm_arcode mnuRepArcode Frm_reparcode mnuApgroupcode Frm_apgroupcode " &
            "mnuApcode Frm_apcode mnuRepApcode Frm_repapcode mnuPdcode Frm_pdcode mnuMachinelocationcode Frm_machinelocationcode " &
            "mnuLayer Frm_layer mnuBox Frm_box mnuChannel Frm_channel mnuBrandcode Frm_brandcode mnuStgroupcode Frm_stgroupcode " &
            "mnuLocationcode Frm_locationcode mnuStcode Frm_stcode mnuCarcode Frm_carcode mnuErrorcode Frm_errorcode " &
            "mnuRepairposition Frm_repairposition mnuSubstatuscode Frm_substatuscode mnuCancelcode Frm_cancelcode mnuEA Frm_EA " &
            "mnuPD Frm_PD mnuRC Frm_RC mnuCalling Frm_calling mnuRepjobtotal Frm_repjobtotal mnuRepjob Frm_repjob " &
            "mnuRepjobbill Frm_repjobbill mnuRepcanceljob Frm_repcanceljob mnuReppresale Frm_reppresale mnuRepstock Frm_repstock " &
            "mnuReppo Frm_reppo mnuReprecv Frm_reprecv mnuRepopen Frm_repopen mnuRepadjust Frm_repadjust mnuToolcode Frm_toolcode " &
            "mnuRecvtool Frm_recvtool mnuOpentool Frm_opentool mnuReturntool Frm_returntool mnuRepopentool Frm_repopentool " &
            "mnuReprecvtool Frm_reprecvtool mnuRepreturntool Frm_repreturntool mnuReptool Frm_reptool mnuRepcame Frm_repcame " &
            "mnuRepcameback Frm_repcameback ToolsBtnPersoncode Frm_personcode ToolsBtnJob Frm_job ToolsBtnPresale Frm_presale " &
            "ToolsBtnJobbill Frm_jobbill ToolsBtnCanceljob Frm_canceljob ToolsBtnServicecard Frm_servicecard " &
            "ToolsBtnRepServicecard Frm_repservicecard ToolsBtnSale Frm_sale ToolsBtnRepSale Frm_repsale " &
            "ToolsBtnRepanalysis Frm_repanalysis ToolsBtnPo Frm_po ToolsBtnRecv Frm_recv ToolsBtnOpen Frm_open " &
            "ToolsBtnAdjust Frm_adjust ToolsBtnCame Frm_came ToolsBtnCameback Frm_cameback ToolsBtnCompany Frm_company " &
            "ToolsBtnDocno Frm_docno ToolsBtnPermit Frm_permission ToolsBtnProgramlog Frm_programlog BtnQ1 Frm_stcode " &
            "BtnQ2 Frm_arcode BtnQ3 Frm_job BtnQ4 Frm_sale BtnQ5 Frm_showanalysis BtnQConnect Frm_datalogin " &
            "ButtonItemConn Frm_datalogin ButtonItemCal Frm_calculator ButtonItemAbout Frm_about ControlBtnCal Frm_calculator " &
            "ControlBtnAbout Frm_about ButtonItemLogin Frm_login BtnQLogin Frm_login ControlBtnLang Frm_setlanguage").Split(" "c)
        Dim main = Harness.LoggedIn()
        Dim ribbonButtons = Descendants(main).OfType(Of ButtonX)().ToList()
        Dim failures As New List(Of String)
        For i = 0 To commands.Length - 1 Step 2
            Dim name = commands(i), expected = commands(i + 1)
            Harness.Clear()
            Dim opened As Form = Nothing
            Try
                Dim item = main.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(main)
                If expected = "Frm_login" Then Harness.OnDialog(Of Frm_login)(Sub(f) Harness.LogIn(f))
                If expected = "Frm_setlanguage" Then Harness.OnDialog(Of Frm_setlanguage)(Sub(f) f.Close())
                Dim owner = ribbonButtons.FirstOrDefault(Function(b) b.SubItems.Contains(DirectCast(item, System.ComponentModel.Component)))
                If owner IsNot Nothing Then Harness.Click(owner)
                opened = Harness.Click(item)
                If owner IsNot Nothing Then DirectCast(DirectCast(item, ToolStripItem).Owner, ToolStripDropDown).Close()
                Dim shown = If(opened Is Nothing, If(Harness.Opened.LastOrDefault(), "nothing"), opened.GetType().Name)
                Dim errors = Harness.Messages.Where(Function(m) m <> NoWmi).ToList()
                If shown <> expected OrElse errors.Count > 0 OrElse Harness.Unhandled.Count > 0 OrElse (opened IsNot Nothing AndAlso opened.MdiParent IsNot main) Then
                    failures.Add(name & ": opened " & shown & If(opened Is Nothing OrElse opened.MdiParent Is main, "", " outside the main window") &
                                 ", messages [" & String.Join(" | ", errors) & "]")
                End If
            Catch ex As Exception
                failures.Add(name & ": " & ex.GetType().Name & " " & ex.Message)
            End Try
            If opened IsNot Nothing AndAlso Not opened.IsDisposed Then opened.Close()
        Next
        Assert.True(failures.Count = 0, String.Join(vbLf, failures))
        Assert.Equal("[ User Name : ADMIN - Administrator ]", main.UserStatus.Text)
    End Sub

    ''' <summary>
    ''' Every form class of the program, made through its own constructor and shown (its Load runs;
    ''' a modal dialog is shown with Show too), then closed: none may throw or show a message box,
    ''' but for Mono's WMI (System.Management is not implemented there), which Frm_login and
    ''' Frm_unregister report when they read the CPU id. Frm_main is left out: Harness.LoggedIn()
    ''' has made and loaded it, and another one would count a start and open the login again.
    ''' Three dialogs get what their callers give them: Frm_servicecard hands Frm_calccard the
    ''' contract's months and years and Frm_personcard the card, its line and the lines
    ''' (myDsPersonTemp); the tool lookup lists the warehouses, which a tool is kept in.
    ''' Run in Thai and again in English (ProgramOption Language=EN): the main window's ribbon and a
    ''' form with a language file then show English, neither blank nor Thai.
    ''' </summary>
    <Theory>
    <InlineData("TH")>
    <InlineData("EN")>
    Public Sub EveryFormOpensThroughItsConstructorAndLoad(ByVal language As String)
        Dim main = Harness.LoggedIn(language)
        If language = "EN" Then Assert.Equal("Master data", main.RibbonTabItem1.Text)
        Dim types = GetType(Frm_main).Assembly.GetTypes().
            Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso Not t.IsAbstract AndAlso t IsNot GetType(Frm_main)).
            OrderBy(Function(t) t.Name).ToList()
        Dim lines As New DataSet
        lines.Tables.Add("Servicecardperson").Columns.Add("Items", GetType(Integer))
        lines.Tables(0).Rows.Add(1)
        Dim context As New Dictionary(Of String, Action) From {
            {"Frm_calccard", Sub() SetParameters("2", "2025", "11", "2025")},
            {"Frm_personcard", Sub()
                                   myDsPersonTemp = lines
                                   SetParameters("SC0001", "1")
                               End Sub},
            {"Frm_seektooldata", Sub() Harness.Rows("Insert Into Locationcode Values ('LT1','Tool store')")}}
        Dim failures As New List(Of String)
        For Each t In types
            Harness.Clear()
            Dim f As Form = Nothing
            Try
                If context.ContainsKey(t.Name) Then context(t.Name)()
                f = DirectCast(Activator.CreateInstance(t), Form)
                f.Show()
                Harness.WaitFor(Function() True)
                Harness.Messages.RemoveAll(Function(m) m = NoWmi)
                If Harness.Messages.Count > 0 OrElse Harness.Unhandled.Count > 0 Then
                    failures.Add(t.Name & ": messages [" & String.Join(" | ", Harness.Messages) & "], closed [" & String.Join(", ", Harness.Unhandled) & "]")
                End If
                If language = "EN" AndAlso IO.File.Exists(IO.Path.Combine(Application.StartupPath, "Language", f.Name & ".ns")) AndAlso
                    (f.Text.Trim() = "" OrElse f.Text.Any(Function(c) c >= ChrW(&HE00) AndAlso c <= ChrW(&HE7F))) Then
                    failures.Add(t.Name & ": title [" & f.Text & "]")
                End If
            Catch ex As Exception
                failures.Add(t.Name & ": " & ex.GetType().Name & " " & ex.Message)
            End Try
            If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Close()
        Next
        Harness.Rows("Delete From Locationcode Where Locationcode='LT1'")
        Assert.True(types.Count >= 120, types.Count & " form classes")
        Assert.True(failures.Count = 0, String.Join(vbLf, failures))
    End Sub

    Private Shared Sub SetParameters(ByVal ParamArray values As String())
        myFormParameterStrA = values(0)
        myFormParameterStrB = values(1)
        If values.Length > 2 Then
            myFormParameterStrC = values(2)
            myFormParameterStrD = values(3)
        End If
    End Sub

End Class

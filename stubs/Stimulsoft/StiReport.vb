' Stand-in for the Stimulsoft Reports engine (StiReport): shows the report's name, variables and registered tables in a window; prints nothing on paper.
Imports System.Data
Imports System.IO
Imports System.Linq
Imports System.Xml.Linq

Namespace Stimulsoft.Report

    Public Enum StiReportLanguageType
        VB
    End Enum

    ''' <summary>
    ''' Report template read from a .mrt file (a small XML file whose root carries Name and Title),
    ''' the variables set through the default indexer and the DataSet tables handed in by RegData.
    ''' </summary>
    Public Class StiReport
        Public Property ScriptLanguage As StiReportLanguageType
        Private ReportName As String = ""
        Private ReportTitle As String = ""
        Private ReadOnly mVariables As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly mTables As New List(Of DataTable)

        ''' <summary>Reads the template. A missing or unreadable file throws, as the engine does.</summary>
        Public Sub Load(ByVal path As String)
            Dim doc As XDocument
            Using s As Stream = File.OpenRead(path)
                doc = XDocument.Load(s)
            End Using
            ReportName = If(CStr(doc.Root.Attribute("Name")), IO.Path.GetFileNameWithoutExtension(path))
            ReportTitle = If(CStr(doc.Root.Attribute("Title")), ReportName)
        End Sub

        ''' <summary>The template has no script to build; variables can be set from here on.</summary>
        Public Sub Compile()
        End Sub

        ''' <summary>Report variables by name; names differing only in case are one variable.</summary>
        Default Public Property Item(ByVal name As String) As Object
            Get
                Dim v As Object = Nothing
                mVariables.TryGetValue(name, v)
                Return v
            End Get
            Set(ByVal value As Object)
                mVariables(name) = value
            End Set
        End Property

        ''' <summary>Registers every table of the DataSet under its TableName.</summary>
        Public Sub RegData(ByVal data As DataSet)
            For Each t As DataTable In data.Tables
                mTables.Add(t)
            Next
        End Sub

        ''' <summary>Preview window, modeless.</summary>
        Public Sub Show()
            BuildWindow(ReportTitle).Show()
        End Sub

        ''' <summary>Designer window on the same content, modal.</summary>
        Public Sub Design()
            Using f As Form = BuildWindow("Report Designer - " & ReportTitle)
                f.ShowDialog()
            End Using
        End Sub

        ''' <summary>No printer here: the rendered report opens without a dialog and without waiting.</summary>
        Public Sub Print(ByVal showPrintDialog As Boolean)
            BuildWindow(ReportTitle).Show()
        End Sub

        Private Function BuildWindow(ByVal caption As String) As Form
            Dim f As New Form With {.Text = caption, .Name = ReportName, .Size = New Size(900, 650)}
            Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoScroll = True}
            Dim vars As New DataTable("Variables")
            vars.Columns.Add("Variable")
            vars.Columns.Add("Value")
            For Each kv In mVariables
                vars.Rows.Add(kv.Key, Convert.ToString(kv.Value))
            Next
            panel.Controls.Add(New Label With {.Text = ReportName, .AutoSize = True, .Font = New Font(f.Font, FontStyle.Bold)})
            For Each t As DataTable In (New DataTable() {vars}).Concat(mTables)
                panel.Controls.Add(New Label With {.Text = t.TableName & " (" & t.Rows.Count & ")", .AutoSize = True})
                panel.Controls.Add(New DataGridView With {.Name = t.TableName, .DataSource = t, .ReadOnly = True, .AllowUserToAddRows = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells, .Width = 850, .Height = 220})
            Next
            f.Controls.Add(panel)
            Return f
        End Function
    End Class

End Namespace

' Declares the controls of a reporting form that is split across four tabs, and imports the
' MySqlClient types so this partial class can use them. Each tab pairs its inputs (a year text
' box, or a pair of date editors with combo boxes) with a generate button, a print button, and a
' DevExpress grid, a chart, or both. The constructor builds every control before anything else
' runs, and Dispose releases them when the form closes.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_showanalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Thai-language message prefix ending in a space, so any text appended after it stays
    ''' separated; it is private and only declared here.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    ''' <summary>
    ''' Every WithEvents field below stays Nothing until InitializeComponent runs, so any code added
    ''' here that touches a control must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally guarantees MyBase.Dispose still runs even if releasing the component
        ' container throws.
        Try
            ' Components are released only when disposing is True, which happens on an explicit
            ' Dispose and not during finalization; a form with no components leaves the container
            ' Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Hosts TabPage1 through TabPage4, one tab per report.
    ''' </summary>
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The yearly income chart sits beside GridControlIncome, whose Months and Income columns hold
    ''' the same figures in table form.
    ''' </summary>
    Friend WithEvents ChartIncomeYear As DevExpress.XtraCharts.ChartControl
    Friend WithEvents BtnPrintIncomeyear As System.Windows.Forms.Button
    Friend WithEvents BtnGenIncomeyear As System.Windows.Forms.Button
    Friend WithEvents TxtIncomeyear As System.Windows.Forms.TextBox
    Friend WithEvents LbIncomeyear As System.Windows.Forms.Label
    Friend WithEvents LbTotalSaleyear As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The PowerPacks PrintForm component prints an image of the form, which is what lets the print
    ''' buttons output whatever the chart and grid currently show.
    ''' </summary>
    Friend WithEvents PrintForm As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents BtnPrintFinalday As System.Windows.Forms.Button
    ''' <summary>
    ''' TxtDaybegin and TxtDayend are DevExpress date editors that bound the date range on TabPage3.
    ''' </summary>
    Friend WithEvents TxtDaybegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbDaybegin As System.Windows.Forms.Label
    Friend WithEvents BtnGenFinalday As System.Windows.Forms.Button
    ''' <summary>
    ''' These calculator editors are repository items, which grid columns can borrow as their
    ''' in-cell editor.
    ''' </summary>
    Friend WithEvents RpOutstock As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RpOutcost As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RpOutsumcost As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents BtnPrintService As System.Windows.Forms.Button
    Friend WithEvents BtnGenService As System.Windows.Forms.Button
    Friend WithEvents LbYearservice As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' ChartJob and GridControlJob on TabPage1 pair a chart with a grid of Currstatus and Amount2
    ''' columns for the year typed into TxtYearjob.
    ''' </summary>
    Friend WithEvents ChartJob As DevExpress.XtraCharts.ChartControl
    Friend WithEvents GridControlJob As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewJob As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Currstatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Amount2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnGenjob As System.Windows.Forms.Button
    Friend WithEvents TxtYearjob As System.Windows.Forms.TextBox
    Friend WithEvents LbYearjob As System.Windows.Forms.Label
    Friend WithEvents LbProfit As System.Windows.Forms.Label
    Friend WithEvents BtnPrintjob As System.Windows.Forms.Button
    ''' <summary>
    ''' TabPage3's grid lists Docno, Arname, Artel, Warrantytype and Currstatus2 columns.
    ''' </summary>
    Friend WithEvents GridControlFinalday As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewFinalday As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Docno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Artel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Warrantytype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridControlIncome As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewIncome As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Months As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Income As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TxtDayend As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbDayend As System.Windows.Forms.Label
    Friend WithEvents Currstatus2 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' ComboWarrantytype and ComboBeginstatus are the other inputs on TabPage3, next to the two
    ''' date editors.
    ''' </summary>
    Friend WithEvents ComboWarrantytype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBeginstatus As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' TabPage4 pairs ChartService with GridControlService, whose Months2 and Amount3 columns hold
    ''' the figures for the year typed into TxtYearservice.
    ''' </summary>
    Friend WithEvents ChartService As DevExpress.XtraCharts.ChartControl
    Friend WithEvents GridControlService As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewService As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Months2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Amount3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtYearservice As System.Windows.Forms.TextBox
End Class

' Declares the controls of a Windows Forms form as one partial half of its class. The controls are
' labels, a tab control with a page, plain combo boxes, buttons, an image list, and a DevExpress
' grid whose view has item, count, cut and five price columns. Every control field is declared
' WithEvents, so handlers in any part of the class can attach to it with Handles clauses. Two
' private fields hold an untyped object and a byte array. Option Strict Off applies to the whole
' file, which permits late-bound calls and implicit narrowing conversions.
Option Strict Off
Imports MySql.Data.MySqlClient
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.FileIO
Imports System.Management
Imports Stimulsoft.Report
Imports Infragistics
Imports DevComponents.DotNetBar
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Report.Dialogs
Imports System.Drawing.Drawing2D

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, not only from this
    ''' form.
    ''' </summary>
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' Only one tab page is held in a field. Other pages of the tab control can still be reached
    ''' through its TabPages collection.
    ''' </summary>
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' These are standard WinForms combo boxes. Their items and selection live on each control, so
    ''' code reading them must allow for SelectedItem being Nothing when nothing is chosen.
    ''' </summary>
    Friend WithEvents ComboStreducetype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboCosttype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboCuttype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboStgroupcode As System.Windows.Forms.ComboBox
    Friend WithEvents BtnClearImg As System.Windows.Forms.Button
    Friend WithEvents BtnOpenFile As System.Windows.Forms.Button
    Friend WithEvents ComboSNtype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboSttype As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Repository items are in-place editors that grid columns can use. Holding them in fields lets
    ''' code assign them to a column's ColumnEdit or adjust them, for example their display format.
    ''' </summary>
    Friend WithEvents RepositoryItemCalcEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit8 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit10 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    ''' <summary>
    ''' The grid control displays data through GridView. Each GridColumn below shows data only if it
    ''' belongs to that view's Columns collection and is visible.
    ''' </summary>
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' A grid column binds to a data source field through its FieldName, not through the name of
    ''' this Visual Basic field.
    ''' </summary>
    Friend WithEvents Stitem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Usecount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Stcut As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents PriceA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PriceB As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents PriceC As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit13 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents PriceD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit15 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents PriceE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit9 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCalcEdit11 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit16 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit17 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit20 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit27 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemComboBox6 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCalcEdit38 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemButtonEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    ''' <summary>
    ''' An ImageList stores every image at its ImageSize and color depth, so images added to it are
    ''' rescaled to that size.
    ''' </summary>
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents BtnRefreshPdcode As System.Windows.Forms.Button
    Friend WithEvents BtnRefreshBrand As System.Windows.Forms.Button
    Friend WithEvents BtnRefreshLocation As System.Windows.Forms.Button
    Friend WithEvents ComboPdcode As System.Windows.Forms.ComboBox
    Friend WithEvents ComboLocationmain As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBrandcode As System.Windows.Forms.ComboBox
    Friend WithEvents BtnRefreshstgroup As System.Windows.Forms.Button

#Region " Var "

    ''' <summary>
    ''' Because this field is typed As Object and Option Strict is Off, member calls on it are
    ''' resolved only at run time. A wrong member name therefore fails while running, not at compile
    ''' time.
    ''' </summary>
    Private mImmages As Object
    ''' <summary>
    ''' The array stays Nothing until it is assigned, so code must check for Nothing before reading
    ''' its Length or indexing into it.
    ''' </summary>
    Private mBitConvert() As Byte

#End Region

End Class

' Declares the control fields of the job form as one part of the partial class Frm_job, which
' derives from the Windows Forms Form class. The controls are standard text boxes, labels, combo
' boxes and buttons, a toolbar, and DevExpress grid controls, grid columns and repository editors.
' Each control is a Friend WithEvents field, so Handles clauses in the class can bind to its
' events, and code in the same assembly can reach it directly. Two private fields at the end hold
' an untyped object and a byte array.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one detaches any
    ''' Handles-bound handlers from the old instance and attaches them to the new one. Replacing a
    ''' control through its field therefore keeps its event wiring.
    ''' </summary>
    Friend WithEvents RpJoblinkfilepath As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TxtArmobile As System.Windows.Forms.TextBox
    Friend WithEvents LbArmobile As System.Windows.Forms.Label
    Friend WithEvents RpPersoncode As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnSortItem As System.Windows.Forms.Button
    Friend WithEvents BtnCalc As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnBarcode As System.Windows.Forms.Button
    ''' <summary>
    ''' GridColumn fields such as this one describe columns of a DevExpress grid view. The
    ''' Repository* fields are in-place editors that a column can use to edit its cells, such as
    ''' button edits, combo boxes, date edits and calc edits.
    ''' </summary>
    Friend WithEvents Reftype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpJobstatus As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents ComboPdtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbPdtype As System.Windows.Forms.Label
    Friend WithEvents Repairposition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ComboPrinttype As System.Windows.Forms.ComboBox
    Friend WithEvents LbPrinttype As System.Windows.Forms.Label
    Friend WithEvents ComboServicevoice As System.Windows.Forms.ComboBox
    Friend WithEvents LbServicevoice As System.Windows.Forms.Label
    Friend WithEvents BtnRemovesubstatus As System.Windows.Forms.Button
    Friend WithEvents BtnAddsubstatus As System.Windows.Forms.Button
    ''' <summary>
    ''' The grid control is the hosting control, while the GridView field is the view that lays out
    ''' its rows and columns. A DevExpress grid needs both parts to show data.
    ''' </summary>
    Friend WithEvents GridControlSubstatus As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewSubstatus As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemDateEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Substatusday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Substatustime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Substatuscode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Substatusdes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RpSubstatus As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Labor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Commition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit9 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents LbJobmemo As System.Windows.Forms.Label
    Friend WithEvents TxtJobmemo5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtJobmemo4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtJobmemo3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtJobmemo2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtJobmemo1 As System.Windows.Forms.TextBox
    Friend WithEvents LbArtaxid As System.Windows.Forms.Label
    Friend WithEvents TxtArtaxid As System.Windows.Forms.TextBox
    Friend WithEvents LbArbranchcode As System.Windows.Forms.Label
    Friend WithEvents TxtArbranchcode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The toolbar holds six buttons, for save, delete, clear, print, design and exit. Two
    ''' separators split them into groups.
    ''' </summary>
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' A class-level Dim is private to Frm_job. This field is typed Object, so any value can be
    ''' stored in it, and it stays Nothing until something is assigned.
    ''' </summary>
    Dim mImmages As Object
    ''' <summary>
    ''' Declared without a size, this byte array is Nothing until an array is assigned to it.
    ''' </summary>
    Dim mBitConvert() As Byte

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_adjust
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Apphonetype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Apphoneno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Apphoneext As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnSeekPersoncode As System.Windows.Forms.Button
    Friend WithEvents TxtPersoncode As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekdoc As System.Windows.Forms.Button
    Friend WithEvents TxtPersonname As System.Windows.Forms.TextBox
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtDocno As System.Windows.Forms.TextBox
    Friend WithEvents TxtTimes As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekCar As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtCarcode As System.Windows.Forms.TextBox
    Friend WithEvents TxtCarregno As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtComments As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents RpJobNo As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RpOpen As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Item As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Refdoc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RefID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Causecode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents JobNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Stcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Stdes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Stitem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Stcount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Locationmain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Stcut As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Layer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Box As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Channel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents TxtTotalcost As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Cuttype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Costtype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SNtype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Quan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Addquan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Cost As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Price As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Sumcost As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Sumprice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpCausecode As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RpStcode As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RpLocation As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RpSN As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnRemoveitem As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePersoncode As System.Windows.Forms.TabPage
    Friend WithEvents ComboKeeptype As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
End Class

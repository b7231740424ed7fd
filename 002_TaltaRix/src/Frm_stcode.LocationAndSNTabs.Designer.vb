Partial Class Frm_stcode
    Inherits System.Windows.Forms.Form


    Friend WithEvents GridViewLocation As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Locationcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpLocationcode As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Locationquan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpLocationquan As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit33 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit34 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit35 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemComboBox4 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCalcEdit36 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit37 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit28 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit29 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit30 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit31 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit32 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemComboBox5 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BtnRemoveStcodelocation As System.Windows.Forms.Button
    Friend WithEvents BtnAddItemStcodelocation As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GridControlSN As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewSN As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SNLocationcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SNStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpSNStatus As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BtnRemoveItemSN As System.Windows.Forms.Button
    Friend WithEvents BtnAdditemSN As System.Windows.Forms.Button
    Friend WithEvents RpSNLocation As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents StLayer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents StBox As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents StChannel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SNLayer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SNBox As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SNChannel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnSNLayer As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnSNBox As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnSNChannel As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnLayer As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnBox As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnChannel As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
End Class

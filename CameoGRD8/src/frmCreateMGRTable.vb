<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmCreateMGRTable
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each field here is Friend WithEvents, so any code in the assembly can reach it, and
    ''' assigning a new instance moves Handles-clause handlers from the old control to the new one.
    ''' The fourteen cboInc combo boxes are declared from 14 down to 1.
    ''' </summary>
    Friend WithEvents cboInc14 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboInc13 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboInc12 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboInc11 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboInc10 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboInc9 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboInc8 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboInc7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboInc6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboInc5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboInc4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboInc3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboInc2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboInc1 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Like every control here, the field starts as Nothing, so any use before the designer code
    ''' assigns it throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents chkSetGradeInc As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Its type comes from the FocusedTextBox namespace rather than from DevExpress or
    ''' System.Windows.Forms, so that type must be referenced by the project.
    ''' </summary>
    Friend WithEvents txtNotes As FocusedTextBox.FocusedTextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' The tree view is paired with imgTables, whose image indexes its nodes can use once the list
    ''' is set as its ImageList.
    ''' </summary>
    Friend WithEvents tvTables As System.Windows.Forms.TreeView
    Friend WithEvents chkExpand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents imgTables As System.Windows.Forms.ImageList
    ''' <summary>
    ''' The BarManager owns Bar1 and the bar items that follow, which are components placed in its
    ''' bars rather than controls on the form.
    ''' </summary>
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnBack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCopy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem9 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A repository item holds editor settings for in-place editors; it is not itself a control on
    ''' the form.
    ''' </summary>
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbBodyType As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Unlike the other fields, Label is not fully qualified and resolves through a project or file
    ''' import.
    ''' </summary>
    Friend WithEvents Label3 As Label

    ''' <summary>
    ''' Class-level Dim makes these fields Private. None is WithEvents, so assigning a CheckEdit to
    ''' srcChkEdit hooks up no Handles-clause handlers.
    ''' </summary>
    Dim srcChkEdit As DevExpress.XtraEditors.CheckEdit

End Class

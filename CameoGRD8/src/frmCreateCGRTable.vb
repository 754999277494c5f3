Imports DevExpress.XtraEditors
Imports FocusedTextBox.FocusedTextBox

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmCreateCGRTable
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CD1 As OpenFileDialog
    Friend WithEvents btnImport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlInc As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbBodyType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label9 As Label
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl

    Private srcChkEdit As CheckEdit
    ' Some holders for units detection.
    ' The flag for if the table has been loaded or filled with sizes.

End Class

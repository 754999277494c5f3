Public Class frmHelp
    Inherits DevExpress.XtraEditors.XtraForm
End Class

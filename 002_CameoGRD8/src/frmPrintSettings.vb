Public Class frmPrintSettings
    Inherits DevExpress.XtraEditors.XtraForm
End Class

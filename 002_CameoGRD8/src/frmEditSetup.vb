Public Class frmEditSetup
    Inherits DevExpress.XtraEditors.XtraForm
End Class

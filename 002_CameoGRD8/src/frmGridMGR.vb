Public Class frmGridMGR
    Inherits DevExpress.XtraEditors.XtraForm
End Class

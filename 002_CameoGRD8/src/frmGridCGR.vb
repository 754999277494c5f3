Public Class frmGridCGR
    Inherits DevExpress.XtraEditors.XtraForm
End Class

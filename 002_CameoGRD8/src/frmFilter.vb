Public Class frmFilter
    Inherits DevExpress.XtraEditors.XtraForm
End Class

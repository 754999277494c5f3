Public Class frmLabels
    Inherits DevExpress.XtraEditors.XtraForm
End Class

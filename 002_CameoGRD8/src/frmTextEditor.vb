Public Class frmTextEditor
    Inherits DevExpress.XtraEditors.XtraForm
End Class

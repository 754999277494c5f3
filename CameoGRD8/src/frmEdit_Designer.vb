Partial Class frmEdit
    Inherits DevExpress.XtraEditors.XtraForm

End Class

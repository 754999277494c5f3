Public Class frmDocker
    Inherits DevExpress.XtraEditors.XtraForm
End Class

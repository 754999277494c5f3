Public Class frmGradeStyle
    Inherits DevExpress.XtraEditors.XtraForm
    Friend WithEvents CAD1 As New CADEngine.NET.CADControl
    Friend WithEvents lblMeasure As New DevExpress.XtraBars.BarStaticItem
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcome
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.btnSizeRanges = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCGRTables = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMGRTables = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGradeCGR = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGradeMGR = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGradePGR = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEdit = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.lblScreen, Me.btnSizeRanges, Me.btnCGRTables, Me.btnMGRTables, Me.btnGradeCGR, Me.btnGradeMGR, Me.btnGradePGR, Me.btnEdit})
        Me.barTools.MaxItemId = 8
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.lblScreen), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSizeRanges), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCGRTables), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMGRTables), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGradeCGR), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGradeMGR), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGradePGR), New DevExpress.XtraBars.LinkPersistInfo(Me.btnEdit)})
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Welcome"
        Me.lblScreen.Id = 0
        Me.lblScreen.Name = "lblScreen"
        '
        'btnSizeRanges
        '
        Me.btnSizeRanges.Caption = "Size Ranges"
        Me.btnSizeRanges.Hint = "Create and edit size ranges"
        Me.btnSizeRanges.Id = 1
        Me.btnSizeRanges.Name = "btnSizeRanges"
        '
        'btnCGRTables
        '
        Me.btnCGRTables.Caption = "Grade Rule Tables"
        Me.btnCGRTables.Hint = "Create and edit CGR grade rule tables"
        Me.btnCGRTables.Id = 2
        Me.btnCGRTables.Name = "btnCGRTables"
        '
        'btnMGRTables
        '
        Me.btnMGRTables.Caption = "Size Tables"
        Me.btnMGRTables.Hint = "Create and edit MGR size tables"
        Me.btnMGRTables.Id = 3
        Me.btnMGRTables.Name = "btnMGRTables"
        '
        'btnGradeCGR
        '
        Me.btnGradeCGR.Caption = "Grade CGR"
        Me.btnGradeCGR.Hint = "Grade a style with a grade rule table"
        Me.btnGradeCGR.Id = 4
        Me.btnGradeCGR.Name = "btnGradeCGR"
        '
        'btnGradeMGR
        '
        Me.btnGradeMGR.Caption = "Grade MGR"
        Me.btnGradeMGR.Hint = "Grade a style with a size table"
        Me.btnGradeMGR.Id = 5
        Me.btnGradeMGR.Name = "btnGradeMGR"
        '
        'btnGradePGR
        '
        Me.btnGradePGR.Caption = "Point Grade"
        Me.btnGradePGR.Hint = "Grade a style point by point"
        Me.btnGradePGR.Id = 6
        Me.btnGradePGR.Name = "btnGradePGR"
        '
        'btnEdit
        '
        Me.btnEdit.Caption = "Edit Graded"
        Me.btnEdit.Hint = "Edit a graded style"
        Me.btnEdit.Id = 7
        Me.btnEdit.Name = "btnEdit"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Manager = Me.barTools
        '
        'frmWelcome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmWelcome"
        Me.Text = "Welcome"
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnSizeRanges As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCGRTables As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMGRTables As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGradeCGR As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGradeMGR As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGradePGR As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEdit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
End Class

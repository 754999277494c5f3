<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGradeStyle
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
        Me.btnGrade = New DevExpress.XtraBars.BarButtonItem()
        Me.btnShowRules = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHideRules = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTextHeight = New DevExpress.XtraBars.BarSubItem()
        Me.btnHeight0 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHeight1 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHeight2 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHeight3 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarStatus = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.sbStyleNum = New DevExpress.XtraBars.BarStaticItem()
        Me.sbTableName = New DevExpress.XtraBars.BarStaticItem()
        Me.lblMeasure = New DevExpress.XtraBars.BarStaticItem()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.lstRules = New System.Windows.Forms.ListBox()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.DockControls.Add(Me.BarDockControl1)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.lblScreen, Me.btnGrade, Me.btnShowRules, Me.btnHideRules, Me.mnuTextHeight, Me.btnHeight0, Me.btnHeight1, Me.btnHeight2, Me.btnHeight3, Me.btnZoomAll, Me.btnSave, Me.btnHelp, Me.btnDone})
        Me.barTools.MaxItemId = 13
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.lblScreen), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGrade, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnShowRules, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHideRules), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTextHeight), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomAll, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHelp), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDone, True)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Grade Style"
        Me.lblScreen.Id = 0
        Me.lblScreen.Name = "lblScreen"
        '
        'btnGrade
        '
        Me.btnGrade.Caption = "Grade"
        Me.btnGrade.Hint = "Grade every piece of the style in all sizes of the rule table"
        Me.btnGrade.Id = 1
        Me.btnGrade.Name = "btnGrade"
        '
        'btnShowRules
        '
        Me.btnShowRules.Caption = "Show Rules"
        Me.btnShowRules.Hint = "Label the grade points with their rule numbers"
        Me.btnShowRules.Id = 2
        Me.btnShowRules.Name = "btnShowRules"
        '
        'btnHideRules
        '
        Me.btnHideRules.Caption = "Hide Rules"
        Me.btnHideRules.Hint = "Erase the rule labels"
        Me.btnHideRules.Id = 3
        Me.btnHideRules.Name = "btnHideRules"
        '
        'mnuTextHeight
        '
        Me.mnuTextHeight.Caption = "Text Height"
        Me.mnuTextHeight.Hint = "Text height of the rule labels"
        Me.mnuTextHeight.Id = 4
        Me.mnuTextHeight.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnHeight0), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHeight1), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHeight2), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHeight3)})
        Me.mnuTextHeight.Name = "mnuTextHeight"
        '
        'btnHeight0
        '
        Me.btnHeight0.Caption = "0.125"
        Me.btnHeight0.Id = 5
        Me.btnHeight0.Name = "btnHeight0"
        Me.btnHeight0.Tag = "0.125"
        '
        'btnHeight1
        '
        Me.btnHeight1.Caption = "0.25"
        Me.btnHeight1.Id = 6
        Me.btnHeight1.Name = "btnHeight1"
        Me.btnHeight1.Tag = "0.25"
        '
        'btnHeight2
        '
        Me.btnHeight2.Caption = "0.5"
        Me.btnHeight2.Id = 7
        Me.btnHeight2.Name = "btnHeight2"
        Me.btnHeight2.Tag = "0.5"
        '
        'btnHeight3
        '
        Me.btnHeight3.Caption = "1.0"
        Me.btnHeight3.Id = 8
        Me.btnHeight3.Name = "btnHeight3"
        Me.btnHeight3.Tag = "1.0"
        '
        'btnZoomAll
        '
        Me.btnZoomAll.Caption = "Zoom All"
        Me.btnZoomAll.Id = 9
        Me.btnZoomAll.Name = "btnZoomAll"
        Me.btnZoomAll.ShortcutKeyDisplayString = "ZA"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.Hint = "Save the graded nest"
        Me.btnSave.Id = 10
        Me.btnSave.Name = "btnSave"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.Id = 11
        Me.btnHelp.Name = "btnHelp"
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.Hint = "Back to the welcome screen"
        Me.btnDone.Id = 12
        Me.btnDone.Name = "btnDone"
        '
        'BarDockControl1
        '
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Manager = Me.barTools
        '
        'BarStatus
        '
        Me.BarStatus.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar3})
        Me.BarStatus.DockControls.Add(Me.barDockControlBottom)
        Me.BarStatus.Form = Me
        Me.BarStatus.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.sbStyleNum, Me.sbTableName, Me.lblMeasure})
        Me.BarStatus.MaxItemId = 3
        Me.BarStatus.StatusBar = Me.Bar3
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.sbStyleNum), New DevExpress.XtraBars.LinkPersistInfo(Me.sbTableName, True), New DevExpress.XtraBars.LinkPersistInfo(Me.lblMeasure, True)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'sbStyleNum
        '
        Me.sbStyleNum.Caption = "Style Number:"
        Me.sbStyleNum.Id = 0
        Me.sbStyleNum.Name = "sbStyleNum"
        '
        'sbTableName
        '
        Me.sbTableName.Caption = "Rule Table:"
        Me.sbTableName.Id = 1
        Me.sbTableName.Name = "sbTableName"
        '
        'lblMeasure
        '
        Me.lblMeasure.Id = 2
        Me.lblMeasure.Name = "lblMeasure"
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Manager = Me.BarStatus
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Name = "CAD1"
        Me.CAD1.TabIndex = 0
        '
        'lstRules
        '
        Me.lstRules.Dock = System.Windows.Forms.DockStyle.Right
        Me.lstRules.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lstRules.IntegralHeight = False
        Me.lstRules.Name = "lstRules"
        Me.lstRules.Size = New System.Drawing.Size(240, 500)
        Me.lstRules.TabIndex = 1
        '
        'frmGradeStyle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.CAD1)
        Me.Controls.Add(Me.lstRules)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Name = "frmGradeStyle"
        Me.Text = "Grade Style"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnGrade As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnShowRules As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHideRules As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTextHeight As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnHeight0 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHeight1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHeight2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHeight3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarStatus As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents sbStyleNum As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbTableName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblMeasure As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents lstRules As System.Windows.Forms.ListBox
End Class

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
        Me.pnlRules = New DevExpress.XtraEditors.PanelControl()
        Me.lstRules = New System.Windows.Forms.ListBox()
        Me.cboTextHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblTextHeight = New System.Windows.Forms.Label()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlRules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRules.SuspendLayout()
        CType(Me.cboTextHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.DockControls.Add(Me.BarDockControl1)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.lblScreen, Me.btnGrade, Me.btnShowRules, Me.btnHideRules, Me.btnZoomAll, Me.btnSave, Me.btnHelp, Me.btnDone})
        Me.barTools.MaxItemId = 8
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.lblScreen), New DevExpress.XtraBars.LinkPersistInfo(Me.btnGrade, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnShowRules, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHideRules), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomAll, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHelp), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDone, True)})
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
        'btnZoomAll
        '
        Me.btnZoomAll.Caption = "Zoom All"
        Me.btnZoomAll.Id = 4
        Me.btnZoomAll.Name = "btnZoomAll"
        Me.btnZoomAll.ShortcutKeyDisplayString = "ZA"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.Hint = "Save the graded nest"
        Me.btnSave.Id = 5
        Me.btnSave.Name = "btnSave"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.Id = 6
        Me.btnHelp.Name = "btnHelp"
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.Hint = "Back to the welcome screen"
        Me.btnDone.Id = 7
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
        'pnlRules
        '
        Me.pnlRules.Controls.Add(Me.lstRules)
        Me.pnlRules.Controls.Add(Me.cboTextHeight)
        Me.pnlRules.Controls.Add(Me.lblTextHeight)
        Me.pnlRules.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRules.Name = "pnlRules"
        Me.pnlRules.Size = New System.Drawing.Size(240, 500)
        Me.pnlRules.TabIndex = 1
        '
        'lstRules
        '
        Me.lstRules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstRules.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lstRules.IntegralHeight = False
        Me.lstRules.Name = "lstRules"
        Me.lstRules.TabIndex = 2
        '
        'cboTextHeight
        '
        Me.cboTextHeight.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboTextHeight.Name = "cboTextHeight"
        Me.cboTextHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTextHeight.Properties.Items.AddRange(New Object() {"0.125", "0.25", "0.5", "1.0"})
        Me.cboTextHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboTextHeight.TabIndex = 1
        '
        'lblTextHeight
        '
        Me.lblTextHeight.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTextHeight.Name = "lblTextHeight"
        Me.lblTextHeight.Size = New System.Drawing.Size(240, 20)
        Me.lblTextHeight.Text = "Rule Text Height:"
        Me.lblTextHeight.TabIndex = 0
        '
        'frmGradeStyle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.CAD1)
        Me.Controls.Add(Me.pnlRules)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Name = "frmGradeStyle"
        Me.Text = "Grade Style"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlRules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRules.ResumeLayout(False)
        CType(Me.cboTextHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnGrade As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnShowRules As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHideRules As DevExpress.XtraBars.BarButtonItem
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
    Friend WithEvents pnlRules As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lstRules As System.Windows.Forms.ListBox
    Friend WithEvents cboTextHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblTextHeight As System.Windows.Forms.Label
End Class

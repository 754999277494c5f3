<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditSetup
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
        Me.btnBack = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNext = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.grpStyles = New DevExpress.XtraEditors.GroupControl()
        Me.lstStyles = New DevExpress.XtraEditors.ListBoxControl()
        Me.lblRuleTable = New System.Windows.Forms.Label()
        Me.cboRuleTable = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpStyles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStyles.SuspendLayout()
        CType(Me.lstStyles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.lblScreen, Me.btnBack, Me.btnNext})
        Me.barTools.MaxItemId = 3
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.lblScreen), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBack), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNext, True)})
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Edit Setup"
        Me.lblScreen.Id = 0
        Me.lblScreen.Name = "lblScreen"
        '
        'btnBack
        '
        Me.btnBack.Caption = "Back"
        Me.btnBack.Hint = "Back to the welcome screen"
        Me.btnBack.Id = 1
        Me.btnBack.Name = "btnBack"
        '
        'btnNext
        '
        Me.btnNext.Caption = "Next"
        Me.btnNext.Hint = "Edit the graded nest of the selected style"
        Me.btnNext.Id = 2
        Me.btnNext.Name = "btnNext"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Manager = Me.barTools
        '
        'grpStyles
        '
        Me.grpStyles.Controls.Add(Me.lstStyles)
        Me.grpStyles.Location = New System.Drawing.Point(12, 50)
        Me.grpStyles.Name = "grpStyles"
        Me.grpStyles.Size = New System.Drawing.Size(400, 500)
        Me.grpStyles.Text = "Graded Styles"
        '
        'lstStyles
        '
        Me.lstStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstStyles.Name = "lstStyles"
        Me.lstStyles.TabIndex = 0
        '
        'lblRuleTable
        '
        Me.lblRuleTable.Location = New System.Drawing.Point(440, 60)
        Me.lblRuleTable.Name = "lblRuleTable"
        Me.lblRuleTable.Size = New System.Drawing.Size(300, 24)
        Me.lblRuleTable.Text = "Grade Rule Table:"
        '
        'cboRuleTable
        '
        Me.cboRuleTable.Location = New System.Drawing.Point(440, 87)
        Me.cboRuleTable.Name = "cboRuleTable"
        Me.cboRuleTable.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboRuleTable.Size = New System.Drawing.Size(300, 24)
        Me.cboRuleTable.TabIndex = 1
        '
        'frmEditSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.cboRuleTable)
        Me.Controls.Add(Me.lblRuleTable)
        Me.Controls.Add(Me.grpStyles)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Name = "frmEditSetup"
        Me.Text = "Edit Setup"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpStyles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStyles.ResumeLayout(False)
        CType(Me.lstStyles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnBack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents grpStyles As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstStyles As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lblRuleTable As System.Windows.Forms.Label
    Friend WithEvents cboRuleTable As DevExpress.XtraEditors.ComboBoxEdit
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocker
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
        Me.btnApply = New DevExpress.XtraBars.BarButtonItem()
        Me.btnClose = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.lblChoice = New System.Windows.Forms.Label()
        Me.cboChoice = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblValue1 = New System.Windows.Forms.Label()
        Me.txtValue1 = New DevExpress.XtraEditors.TextEdit()
        Me.lblValue2 = New System.Windows.Forms.Label()
        Me.txtValue2 = New DevExpress.XtraEditors.TextEdit()
        Me.lblValue3 = New System.Windows.Forms.Label()
        Me.txtValue3 = New DevExpress.XtraEditors.TextEdit()
        Me.lblResult = New System.Windows.Forms.Label()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.lblScreen, Me.btnApply, Me.btnClose})
        Me.barTools.MaxItemId = 3
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.lblScreen), New DevExpress.XtraBars.LinkPersistInfo(Me.btnApply, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnClose)})
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Tool"
        Me.lblScreen.Id = 0
        Me.lblScreen.Name = "lblScreen"
        '
        'btnApply
        '
        Me.btnApply.Caption = "Apply"
        Me.btnApply.Hint = "Apply the tool to the drawing"
        Me.btnApply.Id = 1
        Me.btnApply.Name = "btnApply"
        '
        'btnClose
        '
        Me.btnClose.Caption = "Close"
        Me.btnClose.Hint = "Close the tool"
        Me.btnClose.Id = 2
        Me.btnClose.Name = "btnClose"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Manager = Me.barTools
        '
        'lblChoice
        '
        Me.lblChoice.Location = New System.Drawing.Point(12, 50)
        Me.lblChoice.Name = "lblChoice"
        Me.lblChoice.Size = New System.Drawing.Size(100, 24)
        Me.lblChoice.Text = "Type:"
        '
        'cboChoice
        '
        Me.cboChoice.Location = New System.Drawing.Point(115, 47)
        Me.cboChoice.Name = "cboChoice"
        Me.cboChoice.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboChoice.Size = New System.Drawing.Size(190, 24)
        Me.cboChoice.TabIndex = 0
        '
        'lblValue1
        '
        Me.lblValue1.Location = New System.Drawing.Point(12, 85)
        Me.lblValue1.Name = "lblValue1"
        Me.lblValue1.Size = New System.Drawing.Size(100, 24)
        Me.lblValue1.Text = "Value:"
        '
        'txtValue1
        '
        Me.txtValue1.Location = New System.Drawing.Point(115, 82)
        Me.txtValue1.Name = "txtValue1"
        Me.txtValue1.Size = New System.Drawing.Size(100, 24)
        Me.txtValue1.TabIndex = 1
        '
        'lblValue2
        '
        Me.lblValue2.Location = New System.Drawing.Point(12, 120)
        Me.lblValue2.Name = "lblValue2"
        Me.lblValue2.Size = New System.Drawing.Size(100, 24)
        Me.lblValue2.Text = "Value:"
        '
        'txtValue2
        '
        Me.txtValue2.Location = New System.Drawing.Point(115, 117)
        Me.txtValue2.Name = "txtValue2"
        Me.txtValue2.Size = New System.Drawing.Size(100, 24)
        Me.txtValue2.TabIndex = 2
        '
        'lblValue3
        '
        Me.lblValue3.Location = New System.Drawing.Point(12, 155)
        Me.lblValue3.Name = "lblValue3"
        Me.lblValue3.Size = New System.Drawing.Size(100, 24)
        Me.lblValue3.Text = "Value:"
        '
        'txtValue3
        '
        Me.txtValue3.Location = New System.Drawing.Point(115, 152)
        Me.txtValue3.Name = "txtValue3"
        Me.txtValue3.Size = New System.Drawing.Size(100, 24)
        Me.txtValue3.TabIndex = 3
        '
        'lblResult
        '
        Me.lblResult.Location = New System.Drawing.Point(12, 190)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(293, 24)
        '
        'frmDocker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 225)
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.txtValue3)
        Me.Controls.Add(Me.lblValue3)
        Me.Controls.Add(Me.txtValue2)
        Me.Controls.Add(Me.lblValue2)
        Me.Controls.Add(Me.txtValue1)
        Me.Controls.Add(Me.lblValue1)
        Me.Controls.Add(Me.cboChoice)
        Me.Controls.Add(Me.lblChoice)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDocker"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tool"
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnApply As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnClose As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lblChoice As System.Windows.Forms.Label
    Friend WithEvents cboChoice As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblValue1 As System.Windows.Forms.Label
    Friend WithEvents txtValue1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblValue2 As System.Windows.Forms.Label
    Friend WithEvents txtValue2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblValue3 As System.Windows.Forms.Label
    Friend WithEvents txtValue3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblResult As System.Windows.Forms.Label
End Class

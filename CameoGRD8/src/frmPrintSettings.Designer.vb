<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintSettings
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
        Me.btnOK = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCancel = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.grpPrint = New DevExpress.XtraEditors.GroupControl()
        Me.grpText = New DevExpress.XtraEditors.GroupControl()
        Me.chkStyleNum = New DevExpress.XtraEditors.CheckEdit()
        Me.chkStyleName = New DevExpress.XtraEditors.CheckEdit()
        Me.chkStyleDate = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSeason = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSizeRange = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBaseSize = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCompanyInfo = New DevExpress.XtraEditors.CheckEdit()
        Me.chkNotes = New DevExpress.XtraEditors.CheckEdit()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.txtHeight = New DevExpress.XtraEditors.TextEdit()
        Me.lblAngle = New System.Windows.Forms.Label()
        Me.txtAngle = New DevExpress.XtraEditors.TextEdit()
        Me.lblFont = New System.Windows.Forms.Label()
        Me.txtFont = New DevExpress.XtraEditors.TextEdit()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.cboColor = New DevExpress.XtraEditors.ColorEdit()
        Me.lblJustify = New System.Windows.Forms.Label()
        Me.cboJustify = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPrint.SuspendLayout()
        Me.grpText.SuspendLayout()
        Me.SuspendLayout()
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.lblScreen, Me.btnOK, Me.btnCancel})
        Me.barTools.MaxItemId = 3
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.lblScreen), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOK, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCancel)})
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Style Text"
        Me.lblScreen.Id = 0
        Me.lblScreen.Name = "lblScreen"
        '
        'btnOK
        '
        Me.btnOK.Caption = "OK"
        Me.btnOK.Hint = "Put the chosen lines on the drawing as style text"
        Me.btnOK.Id = 1
        Me.btnOK.Name = "btnOK"
        '
        'btnCancel
        '
        Me.btnCancel.Caption = "Cancel"
        Me.btnCancel.Hint = "Close without changing the drawing"
        Me.btnCancel.Id = 2
        Me.btnCancel.Name = "btnCancel"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Manager = Me.barTools
        '
        'grpPrint
        '
        Me.grpPrint.Controls.Add(Me.chkStyleNum)
        Me.grpPrint.Controls.Add(Me.chkStyleName)
        Me.grpPrint.Controls.Add(Me.chkStyleDate)
        Me.grpPrint.Controls.Add(Me.chkSeason)
        Me.grpPrint.Controls.Add(Me.chkSizeRange)
        Me.grpPrint.Controls.Add(Me.chkBaseSize)
        Me.grpPrint.Controls.Add(Me.chkCompanyInfo)
        Me.grpPrint.Controls.Add(Me.chkNotes)
        Me.grpPrint.Location = New System.Drawing.Point(12, 50)
        Me.grpPrint.Name = "grpPrint"
        Me.grpPrint.Size = New System.Drawing.Size(250, 255)
        Me.grpPrint.Text = "Lines"
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.lblHeight)
        Me.grpText.Controls.Add(Me.txtHeight)
        Me.grpText.Controls.Add(Me.lblAngle)
        Me.grpText.Controls.Add(Me.txtAngle)
        Me.grpText.Controls.Add(Me.lblFont)
        Me.grpText.Controls.Add(Me.txtFont)
        Me.grpText.Controls.Add(Me.lblColor)
        Me.grpText.Controls.Add(Me.cboColor)
        Me.grpText.Controls.Add(Me.lblJustify)
        Me.grpText.Controls.Add(Me.cboJustify)
        Me.grpText.Location = New System.Drawing.Point(275, 50)
        Me.grpText.Name = "grpText"
        Me.grpText.Size = New System.Drawing.Size(300, 255)
        Me.grpText.Text = "Text"
        '
        'chkStyleNum
        '
        Me.chkStyleNum.Location = New System.Drawing.Point(15, 20)
        Me.chkStyleNum.Name = "chkStyleNum"
        Me.chkStyleNum.Properties.Caption = "Style Number"
        Me.chkStyleNum.Size = New System.Drawing.Size(220, 24)
        Me.chkStyleNum.TabIndex = 0
        '
        'chkStyleName
        '
        Me.chkStyleName.Location = New System.Drawing.Point(15, 48)
        Me.chkStyleName.Name = "chkStyleName"
        Me.chkStyleName.Properties.Caption = "Style Name"
        Me.chkStyleName.Size = New System.Drawing.Size(220, 24)
        Me.chkStyleName.TabIndex = 1
        '
        'chkStyleDate
        '
        Me.chkStyleDate.Location = New System.Drawing.Point(15, 76)
        Me.chkStyleDate.Name = "chkStyleDate"
        Me.chkStyleDate.Properties.Caption = "Date Created"
        Me.chkStyleDate.Size = New System.Drawing.Size(220, 24)
        Me.chkStyleDate.TabIndex = 2
        '
        'chkSeason
        '
        Me.chkSeason.Location = New System.Drawing.Point(15, 104)
        Me.chkSeason.Name = "chkSeason"
        Me.chkSeason.Properties.Caption = "Season"
        Me.chkSeason.Size = New System.Drawing.Size(220, 24)
        Me.chkSeason.TabIndex = 3
        '
        'chkSizeRange
        '
        Me.chkSizeRange.Location = New System.Drawing.Point(15, 132)
        Me.chkSizeRange.Name = "chkSizeRange"
        Me.chkSizeRange.Properties.Caption = "Size Range"
        Me.chkSizeRange.Size = New System.Drawing.Size(220, 24)
        Me.chkSizeRange.TabIndex = 4
        '
        'chkBaseSize
        '
        Me.chkBaseSize.Location = New System.Drawing.Point(15, 160)
        Me.chkBaseSize.Name = "chkBaseSize"
        Me.chkBaseSize.Properties.Caption = "Base Size"
        Me.chkBaseSize.Size = New System.Drawing.Size(220, 24)
        Me.chkBaseSize.TabIndex = 5
        '
        'chkCompanyInfo
        '
        Me.chkCompanyInfo.Location = New System.Drawing.Point(15, 188)
        Me.chkCompanyInfo.Name = "chkCompanyInfo"
        Me.chkCompanyInfo.Properties.Caption = "Company Information"
        Me.chkCompanyInfo.Size = New System.Drawing.Size(220, 24)
        Me.chkCompanyInfo.TabIndex = 6
        '
        'chkNotes
        '
        Me.chkNotes.Location = New System.Drawing.Point(15, 216)
        Me.chkNotes.Name = "chkNotes"
        Me.chkNotes.Properties.Caption = "Notes"
        Me.chkNotes.Size = New System.Drawing.Size(220, 24)
        Me.chkNotes.TabIndex = 7
        '
        'lblHeight
        '
        Me.lblHeight.Location = New System.Drawing.Point(15, 28)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(110, 24)
        Me.lblHeight.Text = "Text Height:"
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(130, 25)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(150, 24)
        Me.txtHeight.TabIndex = 0
        '
        'lblAngle
        '
        Me.lblAngle.Location = New System.Drawing.Point(15, 63)
        Me.lblAngle.Name = "lblAngle"
        Me.lblAngle.Size = New System.Drawing.Size(110, 24)
        Me.lblAngle.Text = "Text Angle:"
        '
        'txtAngle
        '
        Me.txtAngle.Location = New System.Drawing.Point(130, 60)
        Me.txtAngle.Name = "txtAngle"
        Me.txtAngle.Size = New System.Drawing.Size(150, 24)
        Me.txtAngle.TabIndex = 1
        '
        'lblFont
        '
        Me.lblFont.Location = New System.Drawing.Point(15, 98)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(110, 24)
        Me.lblFont.Text = "Font:"
        '
        'txtFont
        '
        Me.txtFont.Location = New System.Drawing.Point(130, 95)
        Me.txtFont.Name = "txtFont"
        Me.txtFont.Size = New System.Drawing.Size(150, 24)
        Me.txtFont.TabIndex = 2
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(15, 133)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(110, 24)
        Me.lblColor.Text = "Color:"
        '
        'cboColor
        '
        Me.cboColor.Location = New System.Drawing.Point(130, 130)
        Me.cboColor.Name = "cboColor"
        Me.cboColor.Size = New System.Drawing.Size(150, 24)
        Me.cboColor.TabIndex = 3
        '
        'lblJustify
        '
        Me.lblJustify.Location = New System.Drawing.Point(15, 168)
        Me.lblJustify.Name = "lblJustify"
        Me.lblJustify.Size = New System.Drawing.Size(110, 24)
        Me.lblJustify.Text = "Justify:"
        '
        'cboJustify
        '
        Me.cboJustify.Location = New System.Drawing.Point(130, 165)
        Me.cboJustify.Name = "cboJustify"
        Me.cboJustify.Size = New System.Drawing.Size(150, 24)
        Me.cboJustify.TabIndex = 4
        Me.cboJustify.Properties.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.cboJustify.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'frmPrintSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 320)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.grpPrint)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Style Text"
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPrint.ResumeLayout(False)
        Me.grpText.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnOK As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCancel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents grpPrint As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpText As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkStyleNum As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkStyleName As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkStyleDate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSeason As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSizeRange As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBaseSize As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCompanyInfo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNotes As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents txtHeight As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAngle As System.Windows.Forms.Label
    Friend WithEvents txtAngle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents txtFont As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents cboColor As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents lblJustify As System.Windows.Forms.Label
    Friend WithEvents cboJustify As DevExpress.XtraEditors.ComboBoxEdit
End Class

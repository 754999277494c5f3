Partial Class frmCreateCGRTable
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreateCGRTable))
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.tvTables = New System.Windows.Forms.TreeView()
        Me.imgTables = New System.Windows.Forms.ImageList(Me.components)
        Me.chkExpand = New DevExpress.XtraEditors.CheckEdit()
        Me.fraVertical = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl12 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.lblBaseSize = New FocusedTextBox.FocusedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSize19 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize9 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize4 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize13 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize8 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize14 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize10 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize3 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize15 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize7 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize18 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize2 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize11 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize6 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize16 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize1 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize12 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize5 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize17 = New FocusedTextBox.FocusedTextBox()
        Me.txtSize0 = New FocusedTextBox.FocusedTextBox()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboTableType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboSizeRange = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtTableName = New FocusedTextBox.FocusedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkDarts4 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDarts6 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDarts0 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDarts5 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDarts3 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDarts1 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkDarts2 = New DevExpress.XtraEditors.CheckEdit()
        Me.grpUnits = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optFraction2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFraction1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optFraction0 = New DevExpress.XtraEditors.CheckEdit()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl6 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optTemplate0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optTemplate1 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.fraSizes = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboInc9 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboInc8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboInc7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboInc18 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboInc6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboInc17 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboInc5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboInc4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboInc16 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboInc3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboInc2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboInc15 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboInc1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboInc0 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboInc14 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblSizeTo7 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom7 = New FocusedTextBox.FocusedTextBox()
        Me.cboInc13 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblSizeTo9 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom9 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom10 = New FocusedTextBox.FocusedTextBox()
        Me.cboInc12 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblSizeTo8 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom18 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom8 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeTo10 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeTo6 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeTo18 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom6 = New FocusedTextBox.FocusedTextBox()
        Me.cboInc11 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblSizeTo5 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeTo17 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom5 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom11 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeTo4 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom17 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom4 = New FocusedTextBox.FocusedTextBox()
        Me.cboInc10 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblSizeTo3 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeTo16 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom3 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeTo11 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeTo2 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom16 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom2 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom12 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeTo1 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeTo15 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom1 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeTo12 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeTo0 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom15 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom0 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom13 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeFrom14 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeTo14 = New FocusedTextBox.FocusedTextBox()
        Me.lblSizeTo13 = New FocusedTextBox.FocusedTextBox()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.cmbBodyType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pnlInc = New DevExpress.XtraEditors.PanelControl()
        Me.chkSetGradeInc = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.txtNotes = New FocusedTextBox.FocusedTextBox()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.btnBack = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNew = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnImport = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCopy = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRenumber = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNext = New DevExpress.XtraBars.BarButtonItem()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.CD1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraVertical, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraVertical.SuspendLayout()
        Me.XtraScrollableControl12.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.cboTableType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSizeRange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDarts4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDarts6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDarts0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDarts5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDarts3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDarts1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDarts2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUnits.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.optFraction2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFraction1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFraction0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        Me.XtraScrollableControl6.SuspendLayout()
        CType(Me.optTemplate0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optTemplate1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraSizes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSizes.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.cboInc9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInc10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.cmbBodyType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlInc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInc.SuspendLayout()
        CType(Me.chkSetGradeInc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        Me.XtraScrollableControl7.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.tvTables)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl3.Location = New System.Drawing.Point(3, 61)
        Me.GroupControl3.Name = "GroupControl3"
        Me.TableLayoutPanel1.SetRowSpan(Me.GroupControl3, 3)
        Me.GroupControl3.Size = New System.Drawing.Size(344, 540)
        Me.GroupControl3.TabIndex = 330
        Me.GroupControl3.Text = "Grade Rule Tables"
        '
        'tvTables
        '
        Me.tvTables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvTables.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvTables.ImageIndex = 0
        Me.tvTables.ImageList = Me.imgTables
        Me.tvTables.Location = New System.Drawing.Point(2, 25)
        Me.tvTables.Name = "tvTables"
        Me.tvTables.SelectedImageIndex = 0
        Me.tvTables.Size = New System.Drawing.Size(340, 513)
        Me.tvTables.TabIndex = 319
        '
        'imgTables
        '
        Me.imgTables.ImageStream = CType(resources.GetObject("imgTables.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTables.TransparentColor = System.Drawing.Color.Transparent
        Me.imgTables.Images.SetKeyName(0, "B0.png")
        Me.imgTables.Images.SetKeyName(1, "B1.png")
        Me.imgTables.Images.SetKeyName(2, "B2.png")
        Me.imgTables.Images.SetKeyName(3, "B3.png")
        Me.imgTables.Images.SetKeyName(4, "B4.png")
        Me.imgTables.Images.SetKeyName(5, "B5.png")
        Me.imgTables.Images.SetKeyName(6, "B6.png")
        Me.imgTables.Images.SetKeyName(7, "B7.png")
        Me.imgTables.Images.SetKeyName(8, "B8.png")
        Me.imgTables.Images.SetKeyName(9, "B9.png")
        Me.imgTables.Images.SetKeyName(10, "B10.png")
        Me.imgTables.Images.SetKeyName(11, "B11.png")
        '
        'chkExpand
        '
        Me.chkExpand.EditValue = True
        Me.chkExpand.Location = New System.Drawing.Point(18, 15)
        Me.chkExpand.Name = "chkExpand"
        Me.chkExpand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkExpand.Properties.Appearance.Options.UseFont = True
        Me.chkExpand.Properties.Caption = "Show Details"
        Me.chkExpand.Size = New System.Drawing.Size(133, 22)
        Me.chkExpand.TabIndex = 331
        Me.chkExpand.TabStop = False
        Me.chkExpand.Tag = "6"
        '
        'fraVertical
        '
        Me.fraVertical.Appearance.BackColor = System.Drawing.Color.White
        Me.fraVertical.Appearance.Options.UseBackColor = True
        Me.fraVertical.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.fraVertical.AppearanceCaption.Options.UseFont = True
        Me.fraVertical.Controls.Add(Me.XtraScrollableControl12)
        Me.fraVertical.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraVertical.Location = New System.Drawing.Point(353, 405)
        Me.fraVertical.Name = "fraVertical"
        Me.fraVertical.Size = New System.Drawing.Size(304, 196)
        Me.fraVertical.TabIndex = 328
        Me.fraVertical.Text = "Sizes"
        '
        'XtraScrollableControl12
        '
        Me.XtraScrollableControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl12.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl12.Controls.Add(Me.lblBaseSize)
        Me.XtraScrollableControl12.Controls.Add(Me.Label4)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize19)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize9)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize4)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize13)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize8)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize14)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize10)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize3)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize15)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize7)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize18)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize2)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize11)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize6)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize16)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize1)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize12)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize5)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize17)
        Me.XtraScrollableControl12.Controls.Add(Me.txtSize0)
        Me.XtraScrollableControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl12.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl12.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl12.Name = "XtraScrollableControl12"
        Me.XtraScrollableControl12.Size = New System.Drawing.Size(300, 169)
        Me.XtraScrollableControl12.TabIndex = 0
        '
        'lblBaseSize
        '
        Me.lblBaseSize.BackColor = System.Drawing.Color.Snow
        Me.lblBaseSize.CharacterOnly = False
        Me.lblBaseSize.Enabled = False
        Me.lblBaseSize.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblBaseSize.EnterKey = False
        Me.lblBaseSize.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblBaseSize.Location = New System.Drawing.Point(113, 11)
        Me.lblBaseSize.Mandatory = False
        Me.lblBaseSize.MandatoryColor = System.Drawing.Color.Empty
        Me.lblBaseSize.Name = "lblBaseSize"
        Me.lblBaseSize.NumericOnly = False
        Me.lblBaseSize.ReadOnly = True
        Me.lblBaseSize.ReplaceApostrophe = False
        Me.lblBaseSize.ReplaceChar = True
        Me.lblBaseSize.ReplacePeriod = False
        Me.lblBaseSize.SelectAllText = False
        Me.lblBaseSize.Size = New System.Drawing.Size(48, 24)
        Me.lblBaseSize.TabIndex = 292
        Me.lblBaseSize.Tag = "0"
        Me.lblBaseSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(13, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 17)
        Me.Label4.TabIndex = 291
        Me.Label4.Text = "Base Size:"
        '
        'txtSize19
        '
        Me.txtSize19.BackColor = System.Drawing.Color.Snow
        Me.txtSize19.CharacterOnly = False
        Me.txtSize19.Enabled = False
        Me.txtSize19.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize19.EnterKey = False
        Me.txtSize19.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize19.Location = New System.Drawing.Point(238, 130)
        Me.txtSize19.Mandatory = False
        Me.txtSize19.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize19.Name = "txtSize19"
        Me.txtSize19.NumericOnly = False
        Me.txtSize19.ReadOnly = True
        Me.txtSize19.ReplaceApostrophe = False
        Me.txtSize19.ReplaceChar = True
        Me.txtSize19.ReplacePeriod = False
        Me.txtSize19.SelectAllText = False
        Me.txtSize19.Size = New System.Drawing.Size(48, 24)
        Me.txtSize19.TabIndex = 24
        Me.txtSize19.Tag = "9"
        Me.txtSize19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize9
        '
        Me.txtSize9.BackColor = System.Drawing.Color.Snow
        Me.txtSize9.CharacterOnly = False
        Me.txtSize9.Enabled = False
        Me.txtSize9.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize9.EnterKey = False
        Me.txtSize9.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize9.Location = New System.Drawing.Point(238, 79)
        Me.txtSize9.Mandatory = False
        Me.txtSize9.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize9.Name = "txtSize9"
        Me.txtSize9.NumericOnly = False
        Me.txtSize9.ReadOnly = True
        Me.txtSize9.ReplaceApostrophe = False
        Me.txtSize9.ReplaceChar = True
        Me.txtSize9.ReplacePeriod = False
        Me.txtSize9.SelectAllText = False
        Me.txtSize9.Size = New System.Drawing.Size(48, 24)
        Me.txtSize9.TabIndex = 14
        Me.txtSize9.Tag = "9"
        Me.txtSize9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize4
        '
        Me.txtSize4.BackColor = System.Drawing.Color.Snow
        Me.txtSize4.CharacterOnly = False
        Me.txtSize4.Enabled = False
        Me.txtSize4.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize4.EnterKey = False
        Me.txtSize4.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize4.Location = New System.Drawing.Point(238, 54)
        Me.txtSize4.Mandatory = False
        Me.txtSize4.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize4.Name = "txtSize4"
        Me.txtSize4.NumericOnly = False
        Me.txtSize4.ReadOnly = True
        Me.txtSize4.ReplaceApostrophe = False
        Me.txtSize4.ReplaceChar = True
        Me.txtSize4.ReplacePeriod = False
        Me.txtSize4.SelectAllText = False
        Me.txtSize4.Size = New System.Drawing.Size(48, 24)
        Me.txtSize4.TabIndex = 9
        Me.txtSize4.Tag = "4"
        Me.txtSize4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize13
        '
        Me.txtSize13.BackColor = System.Drawing.Color.Snow
        Me.txtSize13.CharacterOnly = False
        Me.txtSize13.Enabled = False
        Me.txtSize13.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize13.EnterKey = False
        Me.txtSize13.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize13.Location = New System.Drawing.Point(184, 104)
        Me.txtSize13.Mandatory = False
        Me.txtSize13.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize13.Name = "txtSize13"
        Me.txtSize13.NumericOnly = False
        Me.txtSize13.ReadOnly = True
        Me.txtSize13.ReplaceApostrophe = False
        Me.txtSize13.ReplaceChar = True
        Me.txtSize13.ReplacePeriod = False
        Me.txtSize13.SelectAllText = False
        Me.txtSize13.Size = New System.Drawing.Size(48, 24)
        Me.txtSize13.TabIndex = 18
        Me.txtSize13.Tag = "3"
        Me.txtSize13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize8
        '
        Me.txtSize8.BackColor = System.Drawing.Color.Snow
        Me.txtSize8.CharacterOnly = False
        Me.txtSize8.Enabled = False
        Me.txtSize8.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize8.EnterKey = False
        Me.txtSize8.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize8.Location = New System.Drawing.Point(184, 79)
        Me.txtSize8.Mandatory = False
        Me.txtSize8.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize8.Name = "txtSize8"
        Me.txtSize8.NumericOnly = False
        Me.txtSize8.ReadOnly = True
        Me.txtSize8.ReplaceApostrophe = False
        Me.txtSize8.ReplaceChar = True
        Me.txtSize8.ReplacePeriod = False
        Me.txtSize8.SelectAllText = False
        Me.txtSize8.Size = New System.Drawing.Size(48, 24)
        Me.txtSize8.TabIndex = 13
        Me.txtSize8.Tag = "8"
        Me.txtSize8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize14
        '
        Me.txtSize14.BackColor = System.Drawing.Color.Snow
        Me.txtSize14.CharacterOnly = False
        Me.txtSize14.Enabled = False
        Me.txtSize14.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize14.EnterKey = False
        Me.txtSize14.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize14.Location = New System.Drawing.Point(238, 104)
        Me.txtSize14.Mandatory = False
        Me.txtSize14.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize14.Name = "txtSize14"
        Me.txtSize14.NumericOnly = False
        Me.txtSize14.ReadOnly = True
        Me.txtSize14.ReplaceApostrophe = False
        Me.txtSize14.ReplaceChar = True
        Me.txtSize14.ReplacePeriod = False
        Me.txtSize14.SelectAllText = False
        Me.txtSize14.Size = New System.Drawing.Size(48, 24)
        Me.txtSize14.TabIndex = 19
        Me.txtSize14.Tag = "4"
        Me.txtSize14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize10
        '
        Me.txtSize10.BackColor = System.Drawing.Color.Snow
        Me.txtSize10.CharacterOnly = False
        Me.txtSize10.Enabled = False
        Me.txtSize10.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize10.EnterKey = False
        Me.txtSize10.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize10.Location = New System.Drawing.Point(21, 104)
        Me.txtSize10.Mandatory = False
        Me.txtSize10.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize10.Name = "txtSize10"
        Me.txtSize10.NumericOnly = False
        Me.txtSize10.ReadOnly = True
        Me.txtSize10.ReplaceApostrophe = False
        Me.txtSize10.ReplaceChar = True
        Me.txtSize10.ReplacePeriod = False
        Me.txtSize10.SelectAllText = False
        Me.txtSize10.Size = New System.Drawing.Size(48, 24)
        Me.txtSize10.TabIndex = 15
        Me.txtSize10.Tag = "0"
        Me.txtSize10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize3
        '
        Me.txtSize3.BackColor = System.Drawing.Color.Snow
        Me.txtSize3.CharacterOnly = False
        Me.txtSize3.Enabled = False
        Me.txtSize3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize3.EnterKey = False
        Me.txtSize3.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize3.Location = New System.Drawing.Point(184, 54)
        Me.txtSize3.Mandatory = False
        Me.txtSize3.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize3.Name = "txtSize3"
        Me.txtSize3.NumericOnly = False
        Me.txtSize3.ReadOnly = True
        Me.txtSize3.ReplaceApostrophe = False
        Me.txtSize3.ReplaceChar = True
        Me.txtSize3.ReplacePeriod = False
        Me.txtSize3.SelectAllText = False
        Me.txtSize3.Size = New System.Drawing.Size(48, 24)
        Me.txtSize3.TabIndex = 8
        Me.txtSize3.Tag = "3"
        Me.txtSize3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize15
        '
        Me.txtSize15.BackColor = System.Drawing.Color.Snow
        Me.txtSize15.CharacterOnly = False
        Me.txtSize15.Enabled = False
        Me.txtSize15.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize15.EnterKey = False
        Me.txtSize15.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize15.Location = New System.Drawing.Point(21, 130)
        Me.txtSize15.Mandatory = False
        Me.txtSize15.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize15.Name = "txtSize15"
        Me.txtSize15.NumericOnly = False
        Me.txtSize15.ReadOnly = True
        Me.txtSize15.ReplaceApostrophe = False
        Me.txtSize15.ReplaceChar = True
        Me.txtSize15.ReplacePeriod = False
        Me.txtSize15.SelectAllText = False
        Me.txtSize15.Size = New System.Drawing.Size(48, 24)
        Me.txtSize15.TabIndex = 20
        Me.txtSize15.Tag = "5"
        Me.txtSize15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize7
        '
        Me.txtSize7.BackColor = System.Drawing.Color.Snow
        Me.txtSize7.CharacterOnly = False
        Me.txtSize7.Enabled = False
        Me.txtSize7.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize7.EnterKey = False
        Me.txtSize7.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize7.Location = New System.Drawing.Point(130, 79)
        Me.txtSize7.Mandatory = False
        Me.txtSize7.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize7.Name = "txtSize7"
        Me.txtSize7.NumericOnly = False
        Me.txtSize7.ReadOnly = True
        Me.txtSize7.ReplaceApostrophe = False
        Me.txtSize7.ReplaceChar = True
        Me.txtSize7.ReplacePeriod = False
        Me.txtSize7.SelectAllText = False
        Me.txtSize7.Size = New System.Drawing.Size(48, 24)
        Me.txtSize7.TabIndex = 12
        Me.txtSize7.Tag = "7"
        Me.txtSize7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize18
        '
        Me.txtSize18.BackColor = System.Drawing.Color.Snow
        Me.txtSize18.CharacterOnly = False
        Me.txtSize18.Enabled = False
        Me.txtSize18.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize18.EnterKey = False
        Me.txtSize18.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize18.Location = New System.Drawing.Point(184, 130)
        Me.txtSize18.Mandatory = False
        Me.txtSize18.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize18.Name = "txtSize18"
        Me.txtSize18.NumericOnly = False
        Me.txtSize18.ReadOnly = True
        Me.txtSize18.ReplaceApostrophe = False
        Me.txtSize18.ReplaceChar = True
        Me.txtSize18.ReplacePeriod = False
        Me.txtSize18.SelectAllText = False
        Me.txtSize18.Size = New System.Drawing.Size(48, 24)
        Me.txtSize18.TabIndex = 23
        Me.txtSize18.Tag = "8"
        Me.txtSize18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize2
        '
        Me.txtSize2.BackColor = System.Drawing.Color.Snow
        Me.txtSize2.CharacterOnly = False
        Me.txtSize2.Enabled = False
        Me.txtSize2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize2.EnterKey = False
        Me.txtSize2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize2.Location = New System.Drawing.Point(130, 54)
        Me.txtSize2.Mandatory = False
        Me.txtSize2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize2.Name = "txtSize2"
        Me.txtSize2.NumericOnly = False
        Me.txtSize2.ReadOnly = True
        Me.txtSize2.ReplaceApostrophe = False
        Me.txtSize2.ReplaceChar = True
        Me.txtSize2.ReplacePeriod = False
        Me.txtSize2.SelectAllText = False
        Me.txtSize2.Size = New System.Drawing.Size(48, 24)
        Me.txtSize2.TabIndex = 7
        Me.txtSize2.Tag = "2"
        Me.txtSize2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize11
        '
        Me.txtSize11.BackColor = System.Drawing.Color.Snow
        Me.txtSize11.CharacterOnly = False
        Me.txtSize11.Enabled = False
        Me.txtSize11.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize11.EnterKey = False
        Me.txtSize11.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize11.Location = New System.Drawing.Point(76, 104)
        Me.txtSize11.Mandatory = False
        Me.txtSize11.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize11.Name = "txtSize11"
        Me.txtSize11.NumericOnly = False
        Me.txtSize11.ReadOnly = True
        Me.txtSize11.ReplaceApostrophe = False
        Me.txtSize11.ReplaceChar = True
        Me.txtSize11.ReplacePeriod = False
        Me.txtSize11.SelectAllText = False
        Me.txtSize11.Size = New System.Drawing.Size(48, 24)
        Me.txtSize11.TabIndex = 16
        Me.txtSize11.Tag = "1"
        Me.txtSize11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize6
        '
        Me.txtSize6.BackColor = System.Drawing.Color.Snow
        Me.txtSize6.CharacterOnly = False
        Me.txtSize6.Enabled = False
        Me.txtSize6.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize6.EnterKey = False
        Me.txtSize6.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize6.Location = New System.Drawing.Point(76, 79)
        Me.txtSize6.Mandatory = False
        Me.txtSize6.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize6.Name = "txtSize6"
        Me.txtSize6.NumericOnly = False
        Me.txtSize6.ReadOnly = True
        Me.txtSize6.ReplaceApostrophe = False
        Me.txtSize6.ReplaceChar = True
        Me.txtSize6.ReplacePeriod = False
        Me.txtSize6.SelectAllText = False
        Me.txtSize6.Size = New System.Drawing.Size(48, 24)
        Me.txtSize6.TabIndex = 11
        Me.txtSize6.Tag = "6"
        Me.txtSize6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize16
        '
        Me.txtSize16.BackColor = System.Drawing.Color.Snow
        Me.txtSize16.CharacterOnly = False
        Me.txtSize16.Enabled = False
        Me.txtSize16.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize16.EnterKey = False
        Me.txtSize16.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize16.Location = New System.Drawing.Point(76, 130)
        Me.txtSize16.Mandatory = False
        Me.txtSize16.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize16.Name = "txtSize16"
        Me.txtSize16.NumericOnly = False
        Me.txtSize16.ReadOnly = True
        Me.txtSize16.ReplaceApostrophe = False
        Me.txtSize16.ReplaceChar = True
        Me.txtSize16.ReplacePeriod = False
        Me.txtSize16.SelectAllText = False
        Me.txtSize16.Size = New System.Drawing.Size(48, 24)
        Me.txtSize16.TabIndex = 21
        Me.txtSize16.Tag = "6"
        Me.txtSize16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize1
        '
        Me.txtSize1.BackColor = System.Drawing.Color.Snow
        Me.txtSize1.CharacterOnly = False
        Me.txtSize1.Enabled = False
        Me.txtSize1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize1.EnterKey = False
        Me.txtSize1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize1.Location = New System.Drawing.Point(76, 54)
        Me.txtSize1.Mandatory = False
        Me.txtSize1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize1.Name = "txtSize1"
        Me.txtSize1.NumericOnly = False
        Me.txtSize1.ReadOnly = True
        Me.txtSize1.ReplaceApostrophe = False
        Me.txtSize1.ReplaceChar = True
        Me.txtSize1.ReplacePeriod = False
        Me.txtSize1.SelectAllText = False
        Me.txtSize1.Size = New System.Drawing.Size(48, 24)
        Me.txtSize1.TabIndex = 6
        Me.txtSize1.Tag = "1"
        Me.txtSize1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize12
        '
        Me.txtSize12.BackColor = System.Drawing.Color.Snow
        Me.txtSize12.CharacterOnly = False
        Me.txtSize12.Enabled = False
        Me.txtSize12.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize12.EnterKey = False
        Me.txtSize12.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize12.Location = New System.Drawing.Point(130, 104)
        Me.txtSize12.Mandatory = False
        Me.txtSize12.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize12.Name = "txtSize12"
        Me.txtSize12.NumericOnly = False
        Me.txtSize12.ReadOnly = True
        Me.txtSize12.ReplaceApostrophe = False
        Me.txtSize12.ReplaceChar = True
        Me.txtSize12.ReplacePeriod = False
        Me.txtSize12.SelectAllText = False
        Me.txtSize12.Size = New System.Drawing.Size(48, 24)
        Me.txtSize12.TabIndex = 17
        Me.txtSize12.Tag = "2"
        Me.txtSize12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize5
        '
        Me.txtSize5.BackColor = System.Drawing.Color.Snow
        Me.txtSize5.CharacterOnly = False
        Me.txtSize5.Enabled = False
        Me.txtSize5.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize5.EnterKey = False
        Me.txtSize5.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize5.Location = New System.Drawing.Point(21, 79)
        Me.txtSize5.Mandatory = False
        Me.txtSize5.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize5.Name = "txtSize5"
        Me.txtSize5.NumericOnly = False
        Me.txtSize5.ReadOnly = True
        Me.txtSize5.ReplaceApostrophe = False
        Me.txtSize5.ReplaceChar = True
        Me.txtSize5.ReplacePeriod = False
        Me.txtSize5.SelectAllText = False
        Me.txtSize5.Size = New System.Drawing.Size(48, 24)
        Me.txtSize5.TabIndex = 10
        Me.txtSize5.Tag = "5"
        Me.txtSize5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize17
        '
        Me.txtSize17.BackColor = System.Drawing.Color.Snow
        Me.txtSize17.CharacterOnly = False
        Me.txtSize17.Enabled = False
        Me.txtSize17.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize17.EnterKey = False
        Me.txtSize17.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize17.Location = New System.Drawing.Point(130, 130)
        Me.txtSize17.Mandatory = False
        Me.txtSize17.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize17.Name = "txtSize17"
        Me.txtSize17.NumericOnly = False
        Me.txtSize17.ReadOnly = True
        Me.txtSize17.ReplaceApostrophe = False
        Me.txtSize17.ReplaceChar = True
        Me.txtSize17.ReplacePeriod = False
        Me.txtSize17.SelectAllText = False
        Me.txtSize17.Size = New System.Drawing.Size(48, 24)
        Me.txtSize17.TabIndex = 22
        Me.txtSize17.Tag = "7"
        Me.txtSize17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize0
        '
        Me.txtSize0.BackColor = System.Drawing.Color.Snow
        Me.txtSize0.CharacterOnly = False
        Me.txtSize0.Enabled = False
        Me.txtSize0.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtSize0.EnterKey = False
        Me.txtSize0.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtSize0.Location = New System.Drawing.Point(21, 54)
        Me.txtSize0.Mandatory = False
        Me.txtSize0.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSize0.Name = "txtSize0"
        Me.txtSize0.NumericOnly = False
        Me.txtSize0.ReadOnly = True
        Me.txtSize0.ReplaceApostrophe = False
        Me.txtSize0.ReplaceChar = True
        Me.txtSize0.ReplacePeriod = False
        Me.txtSize0.SelectAllText = False
        Me.txtSize0.Size = New System.Drawing.Size(48, 24)
        Me.txtSize0.TabIndex = 5
        Me.txtSize0.Tag = "0"
        Me.txtSize0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.Appearance.Options.UseFont = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl2)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(353, 61)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(304, 253)
        Me.GroupControl2.TabIndex = 327
        Me.GroupControl2.Text = "Table Details"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.cboTableType)
        Me.XtraScrollableControl2.Controls.Add(Me.Label7)
        Me.XtraScrollableControl2.Controls.Add(Me.Label2)
        Me.XtraScrollableControl2.Controls.Add(Me.cboSizeRange)
        Me.XtraScrollableControl2.Controls.Add(Me.txtTableName)
        Me.XtraScrollableControl2.Controls.Add(Me.Label1)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl2.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(300, 226)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'cboTableType
        '
        Me.cboTableType.Enabled = False
        Me.cboTableType.Location = New System.Drawing.Point(34, 166)
        Me.cboTableType.Name = "cboTableType"
        Me.cboTableType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboTableType.Properties.Appearance.Options.UseFont = True
        Me.cboTableType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboTableType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboTableType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTableType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboTableType.Size = New System.Drawing.Size(243, 22)
        Me.cboTableType.TabIndex = 292
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(17, 139)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 17)
        Me.Label7.TabIndex = 291
        Me.Label7.Text = "Table Type:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(12, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 17)
        Me.Label2.TabIndex = 289
        Me.Label2.Text = "Table Name:"
        '
        'cboSizeRange
        '
        Me.cboSizeRange.Location = New System.Drawing.Point(34, 100)
        Me.cboSizeRange.Name = "cboSizeRange"
        Me.cboSizeRange.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboSizeRange.Properties.Appearance.Options.UseFont = True
        Me.cboSizeRange.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboSizeRange.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSizeRange.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSizeRange.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboSizeRange.Size = New System.Drawing.Size(243, 22)
        Me.cboSizeRange.TabIndex = 290
        '
        'txtTableName
        '
        Me.txtTableName.CharacterOnly = False
        Me.txtTableName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtTableName.EnterKey = False
        Me.txtTableName.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtTableName.Location = New System.Drawing.Point(32, 35)
        Me.txtTableName.Mandatory = False
        Me.txtTableName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtTableName.Name = "txtTableName"
        Me.txtTableName.NumericOnly = False
        Me.txtTableName.ReplaceApostrophe = True
        Me.txtTableName.ReplaceChar = True
        Me.txtTableName.ReplacePeriod = False
        Me.txtTableName.SelectAllText = False
        Me.txtTableName.Size = New System.Drawing.Size(245, 24)
        Me.txtTableName.TabIndex = 1
        Me.txtTableName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(17, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 17)
        Me.Label1.TabIndex = 289
        Me.Label1.Text = "Size Range:"
        '
        'chkDarts4
        '
        Me.chkDarts4.Enabled = False
        Me.chkDarts4.Location = New System.Drawing.Point(166, 182)
        Me.chkDarts4.Name = "chkDarts4"
        Me.chkDarts4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkDarts4.Properties.Appearance.Options.UseFont = True
        Me.chkDarts4.Properties.Caption = "Armscye"
        Me.chkDarts4.Size = New System.Drawing.Size(87, 22)
        Me.chkDarts4.TabIndex = 292
        Me.chkDarts4.TabStop = False
        Me.chkDarts4.Tag = "4"
        '
        'chkDarts6
        '
        Me.chkDarts6.Enabled = False
        Me.chkDarts6.Location = New System.Drawing.Point(19, 198)
        Me.chkDarts6.Name = "chkDarts6"
        Me.chkDarts6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkDarts6.Properties.Appearance.Options.UseFont = True
        Me.chkDarts6.Properties.Caption = "Waist Lower"
        Me.chkDarts6.Size = New System.Drawing.Size(117, 22)
        Me.chkDarts6.TabIndex = 292
        Me.chkDarts6.TabStop = False
        Me.chkDarts6.Tag = "6"
        '
        'chkDarts0
        '
        Me.chkDarts0.Enabled = False
        Me.chkDarts0.Location = New System.Drawing.Point(18, 122)
        Me.chkDarts0.Name = "chkDarts0"
        Me.chkDarts0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkDarts0.Properties.Appearance.Options.UseFont = True
        Me.chkDarts0.Properties.Caption = "Shoulder"
        Me.chkDarts0.Size = New System.Drawing.Size(102, 22)
        Me.chkDarts0.TabIndex = 292
        Me.chkDarts0.TabStop = False
        Me.chkDarts0.Tag = "0"
        '
        'chkDarts5
        '
        Me.chkDarts5.Enabled = False
        Me.chkDarts5.Location = New System.Drawing.Point(19, 173)
        Me.chkDarts5.Name = "chkDarts5"
        Me.chkDarts5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkDarts5.Properties.Appearance.Options.UseFont = True
        Me.chkDarts5.Properties.Caption = "Waist Upper"
        Me.chkDarts5.Size = New System.Drawing.Size(117, 22)
        Me.chkDarts5.TabIndex = 291
        Me.chkDarts5.TabStop = False
        Me.chkDarts5.Tag = "5"
        '
        'chkDarts3
        '
        Me.chkDarts3.Enabled = False
        Me.chkDarts3.Location = New System.Drawing.Point(166, 157)
        Me.chkDarts3.Name = "chkDarts3"
        Me.chkDarts3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkDarts3.Properties.Appearance.Options.UseFont = True
        Me.chkDarts3.Properties.Caption = "Neck"
        Me.chkDarts3.Size = New System.Drawing.Size(70, 22)
        Me.chkDarts3.TabIndex = 291
        Me.chkDarts3.TabStop = False
        Me.chkDarts3.Tag = "3"
        '
        'chkDarts1
        '
        Me.chkDarts1.Enabled = False
        Me.chkDarts1.Location = New System.Drawing.Point(19, 147)
        Me.chkDarts1.Name = "chkDarts1"
        Me.chkDarts1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkDarts1.Properties.Appearance.Options.UseFont = True
        Me.chkDarts1.Properties.Caption = "Side"
        Me.chkDarts1.Size = New System.Drawing.Size(83, 22)
        Me.chkDarts1.TabIndex = 290
        Me.chkDarts1.TabStop = False
        Me.chkDarts1.Tag = "1"
        '
        'chkDarts2
        '
        Me.chkDarts2.Enabled = False
        Me.chkDarts2.Location = New System.Drawing.Point(166, 132)
        Me.chkDarts2.Name = "chkDarts2"
        Me.chkDarts2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkDarts2.Properties.Appearance.Options.UseFont = True
        Me.chkDarts2.Properties.Caption = "Center"
        Me.chkDarts2.Size = New System.Drawing.Size(76, 22)
        Me.chkDarts2.TabIndex = 290
        Me.chkDarts2.TabStop = False
        Me.chkDarts2.Tag = "2"
        '
        'grpUnits
        '
        Me.grpUnits.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.grpUnits.Appearance.Options.UseFont = True
        Me.grpUnits.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUnits.AppearanceCaption.Options.UseFont = True
        Me.grpUnits.Controls.Add(Me.XtraScrollableControl1)
        Me.grpUnits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpUnits.Location = New System.Drawing.Point(353, 320)
        Me.grpUnits.Name = "grpUnits"
        Me.grpUnits.Size = New System.Drawing.Size(304, 79)
        Me.grpUnits.TabIndex = 336
        Me.grpUnits.Text = "Fractional Units"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.optFraction2)
        Me.XtraScrollableControl1.Controls.Add(Me.optFraction1)
        Me.XtraScrollableControl1.Controls.Add(Me.optFraction0)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(300, 52)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'optFraction2
        '
        Me.optFraction2.Location = New System.Drawing.Point(190, 15)
        Me.optFraction2.Name = "optFraction2"
        Me.optFraction2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optFraction2.Properties.Appearance.Options.UseFont = True
        Me.optFraction2.Properties.Caption = "64ths"
        Me.optFraction2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFraction2.Properties.RadioGroupIndex = 1
        Me.optFraction2.Size = New System.Drawing.Size(74, 20)
        Me.optFraction2.TabIndex = 292
        Me.optFraction2.TabStop = False
        Me.optFraction2.Tag = "2"
        '
        'optFraction1
        '
        Me.optFraction1.Location = New System.Drawing.Point(109, 15)
        Me.optFraction1.Name = "optFraction1"
        Me.optFraction1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optFraction1.Properties.Appearance.Options.UseFont = True
        Me.optFraction1.Properties.Caption = "32nds"
        Me.optFraction1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFraction1.Properties.RadioGroupIndex = 1
        Me.optFraction1.Size = New System.Drawing.Size(58, 20)
        Me.optFraction1.TabIndex = 291
        Me.optFraction1.TabStop = False
        Me.optFraction1.Tag = "1"
        '
        'optFraction0
        '
        Me.optFraction0.Location = New System.Drawing.Point(23, 15)
        Me.optFraction0.Name = "optFraction0"
        Me.optFraction0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optFraction0.Properties.Appearance.Options.UseFont = True
        Me.optFraction0.Properties.Caption = "16ths"
        Me.optFraction0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optFraction0.Properties.RadioGroupIndex = 1
        Me.optFraction0.Size = New System.Drawing.Size(77, 20)
        Me.optFraction0.TabIndex = 290
        Me.optFraction0.TabStop = False
        Me.optFraction0.Tag = "0"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 350.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 310.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 311.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl6, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.fraSizes, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelControl1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelControl2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlInc, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.fraVertical, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.grpUnits, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelControl4, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl7, 2, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 58.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 259.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1232, 604)
        Me.TableLayoutPanel1.TabIndex = 341
        '
        'GroupControl6
        '
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.XtraScrollableControl6)
        Me.GroupControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl6.Location = New System.Drawing.Point(663, 61)
        Me.GroupControl6.Name = "GroupControl6"
        Me.TableLayoutPanel1.SetRowSpan(Me.GroupControl6, 2)
        Me.GroupControl6.Size = New System.Drawing.Size(305, 338)
        Me.GroupControl6.TabIndex = 338
        Me.GroupControl6.Text = "Table Type"
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl6.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl6.Controls.Add(Me.optTemplate0)
        Me.XtraScrollableControl6.Controls.Add(Me.chkDarts4)
        Me.XtraScrollableControl6.Controls.Add(Me.optTemplate1)
        Me.XtraScrollableControl6.Controls.Add(Me.Label6)
        Me.XtraScrollableControl6.Controls.Add(Me.chkDarts6)
        Me.XtraScrollableControl6.Controls.Add(Me.Label8)
        Me.XtraScrollableControl6.Controls.Add(Me.chkDarts0)
        Me.XtraScrollableControl6.Controls.Add(Me.chkDarts5)
        Me.XtraScrollableControl6.Controls.Add(Me.chkDarts3)
        Me.XtraScrollableControl6.Controls.Add(Me.chkDarts1)
        Me.XtraScrollableControl6.Controls.Add(Me.chkDarts2)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(301, 311)
        Me.XtraScrollableControl6.TabIndex = 0
        '
        'optTemplate0
        '
        Me.optTemplate0.EditValue = True
        Me.optTemplate0.Enabled = False
        Me.optTemplate0.Location = New System.Drawing.Point(19, 14)
        Me.optTemplate0.Name = "optTemplate0"
        Me.optTemplate0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.optTemplate0.Properties.Appearance.Options.UseFont = True
        Me.optTemplate0.Properties.Caption = "Blank Rule Table"
        Me.optTemplate0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTemplate0.Properties.RadioGroupIndex = 1
        Me.optTemplate0.Size = New System.Drawing.Size(166, 22)
        Me.optTemplate0.TabIndex = 319
        Me.optTemplate0.Tag = "0"
        '
        'optTemplate1
        '
        Me.optTemplate1.Enabled = False
        Me.optTemplate1.Location = New System.Drawing.Point(18, 43)
        Me.optTemplate1.Name = "optTemplate1"
        Me.optTemplate1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.optTemplate1.Properties.Appearance.Options.UseFont = True
        Me.optTemplate1.Properties.Caption = "Generate Rule Table"
        Me.optTemplate1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optTemplate1.Properties.RadioGroupIndex = 1
        Me.optTemplate1.Size = New System.Drawing.Size(183, 22)
        Me.optTemplate1.TabIndex = 319
        Me.optTemplate1.TabStop = False
        Me.optTemplate1.Tag = "1"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(15, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(165, 2)
        Me.Label6.TabIndex = 332
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(15, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(138, 17)
        Me.Label8.TabIndex = 291
        Me.Label8.Text = "Select Dart Types:"
        '
        'fraSizes
        '
        Me.fraSizes.Appearance.BackColor = System.Drawing.Color.White
        Me.fraSizes.Appearance.Options.UseBackColor = True
        Me.fraSizes.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.fraSizes.AppearanceCaption.Options.UseFont = True
        Me.fraSizes.Controls.Add(Me.XtraScrollableControl4)
        Me.fraSizes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraSizes.Location = New System.Drawing.Point(974, 61)
        Me.fraSizes.Name = "fraSizes"
        Me.TableLayoutPanel1.SetRowSpan(Me.fraSizes, 3)
        Me.fraSizes.Size = New System.Drawing.Size(255, 540)
        Me.fraSizes.TabIndex = 337
        Me.fraSizes.Text = "Grade Increments"
        Me.fraSizes.Visible = False
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc9)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc8)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc7)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc18)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc6)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc17)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc5)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc4)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc16)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc3)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc2)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc15)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc1)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc0)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc14)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo7)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom7)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc13)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo9)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom9)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom10)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc12)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo8)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom18)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom8)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo10)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo6)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo18)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom6)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc11)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo5)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo17)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom5)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom11)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo4)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom17)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom4)
        Me.XtraScrollableControl4.Controls.Add(Me.cboInc10)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo3)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo16)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom3)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo11)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo2)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom16)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom2)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom12)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo1)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo15)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom1)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo12)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo0)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom15)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom0)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom13)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeFrom14)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo14)
        Me.XtraScrollableControl4.Controls.Add(Me.lblSizeTo13)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl4.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(251, 513)
        Me.XtraScrollableControl4.TabIndex = 0
        '
        'cboInc9
        '
        Me.cboInc9.EditValue = ""
        Me.cboInc9.Location = New System.Drawing.Point(134, 231)
        Me.cboInc9.Name = "cboInc9"
        Me.cboInc9.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc9.Properties.Appearance.Options.UseFont = True
        Me.cboInc9.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc9.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc9.Size = New System.Drawing.Size(51, 22)
        Me.cboInc9.TabIndex = 291
        Me.cboInc9.Visible = False
        '
        'cboInc8
        '
        Me.cboInc8.EditValue = ""
        Me.cboInc8.Location = New System.Drawing.Point(134, 207)
        Me.cboInc8.Name = "cboInc8"
        Me.cboInc8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc8.Properties.Appearance.Options.UseFont = True
        Me.cboInc8.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc8.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc8.Size = New System.Drawing.Size(51, 22)
        Me.cboInc8.TabIndex = 291
        Me.cboInc8.Visible = False
        '
        'cboInc7
        '
        Me.cboInc7.EditValue = ""
        Me.cboInc7.Location = New System.Drawing.Point(134, 183)
        Me.cboInc7.Name = "cboInc7"
        Me.cboInc7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc7.Properties.Appearance.Options.UseFont = True
        Me.cboInc7.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc7.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc7.Size = New System.Drawing.Size(51, 22)
        Me.cboInc7.TabIndex = 291
        Me.cboInc7.Visible = False
        '
        'cboInc18
        '
        Me.cboInc18.EditValue = ""
        Me.cboInc18.Location = New System.Drawing.Point(134, 452)
        Me.cboInc18.Name = "cboInc18"
        Me.cboInc18.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc18.Properties.Appearance.Options.UseFont = True
        Me.cboInc18.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc18.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc18.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc18.Size = New System.Drawing.Size(51, 22)
        Me.cboInc18.TabIndex = 291
        Me.cboInc18.Visible = False
        '
        'cboInc6
        '
        Me.cboInc6.EditValue = ""
        Me.cboInc6.Location = New System.Drawing.Point(134, 158)
        Me.cboInc6.Name = "cboInc6"
        Me.cboInc6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc6.Properties.Appearance.Options.UseFont = True
        Me.cboInc6.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc6.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc6.Size = New System.Drawing.Size(51, 22)
        Me.cboInc6.TabIndex = 291
        Me.cboInc6.Visible = False
        '
        'cboInc17
        '
        Me.cboInc17.EditValue = ""
        Me.cboInc17.Location = New System.Drawing.Point(134, 428)
        Me.cboInc17.Name = "cboInc17"
        Me.cboInc17.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc17.Properties.Appearance.Options.UseFont = True
        Me.cboInc17.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc17.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc17.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc17.Size = New System.Drawing.Size(51, 22)
        Me.cboInc17.TabIndex = 291
        Me.cboInc17.Visible = False
        '
        'cboInc5
        '
        Me.cboInc5.EditValue = ""
        Me.cboInc5.Location = New System.Drawing.Point(134, 134)
        Me.cboInc5.Name = "cboInc5"
        Me.cboInc5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc5.Properties.Appearance.Options.UseFont = True
        Me.cboInc5.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc5.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc5.Size = New System.Drawing.Size(51, 22)
        Me.cboInc5.TabIndex = 291
        Me.cboInc5.Visible = False
        '
        'cboInc4
        '
        Me.cboInc4.EditValue = ""
        Me.cboInc4.Location = New System.Drawing.Point(134, 110)
        Me.cboInc4.Name = "cboInc4"
        Me.cboInc4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc4.Properties.Appearance.Options.UseFont = True
        Me.cboInc4.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc4.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc4.Size = New System.Drawing.Size(51, 22)
        Me.cboInc4.TabIndex = 291
        Me.cboInc4.Visible = False
        '
        'cboInc16
        '
        Me.cboInc16.EditValue = ""
        Me.cboInc16.Location = New System.Drawing.Point(134, 405)
        Me.cboInc16.Name = "cboInc16"
        Me.cboInc16.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc16.Properties.Appearance.Options.UseFont = True
        Me.cboInc16.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc16.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc16.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc16.Size = New System.Drawing.Size(51, 22)
        Me.cboInc16.TabIndex = 291
        Me.cboInc16.Visible = False
        '
        'cboInc3
        '
        Me.cboInc3.EditValue = ""
        Me.cboInc3.Location = New System.Drawing.Point(134, 87)
        Me.cboInc3.Name = "cboInc3"
        Me.cboInc3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc3.Properties.Appearance.Options.UseFont = True
        Me.cboInc3.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc3.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc3.Size = New System.Drawing.Size(51, 22)
        Me.cboInc3.TabIndex = 291
        Me.cboInc3.Visible = False
        '
        'cboInc2
        '
        Me.cboInc2.EditValue = ""
        Me.cboInc2.Location = New System.Drawing.Point(134, 62)
        Me.cboInc2.Name = "cboInc2"
        Me.cboInc2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc2.Properties.Appearance.Options.UseFont = True
        Me.cboInc2.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc2.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc2.Size = New System.Drawing.Size(51, 22)
        Me.cboInc2.TabIndex = 291
        Me.cboInc2.Visible = False
        '
        'cboInc15
        '
        Me.cboInc15.EditValue = ""
        Me.cboInc15.Location = New System.Drawing.Point(134, 380)
        Me.cboInc15.Name = "cboInc15"
        Me.cboInc15.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc15.Properties.Appearance.Options.UseFont = True
        Me.cboInc15.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc15.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc15.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc15.Size = New System.Drawing.Size(51, 22)
        Me.cboInc15.TabIndex = 291
        Me.cboInc15.Visible = False
        '
        'cboInc1
        '
        Me.cboInc1.EditValue = ""
        Me.cboInc1.Location = New System.Drawing.Point(134, 38)
        Me.cboInc1.Name = "cboInc1"
        Me.cboInc1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc1.Properties.Appearance.Options.UseFont = True
        Me.cboInc1.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc1.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc1.Size = New System.Drawing.Size(51, 22)
        Me.cboInc1.TabIndex = 291
        Me.cboInc1.Visible = False
        '
        'cboInc0
        '
        Me.cboInc0.EditValue = ""
        Me.cboInc0.Location = New System.Drawing.Point(134, 13)
        Me.cboInc0.Name = "cboInc0"
        Me.cboInc0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc0.Properties.Appearance.Options.UseFont = True
        Me.cboInc0.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc0.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc0.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc0.Size = New System.Drawing.Size(51, 22)
        Me.cboInc0.TabIndex = 291
        Me.cboInc0.Visible = False
        '
        'cboInc14
        '
        Me.cboInc14.EditValue = ""
        Me.cboInc14.Location = New System.Drawing.Point(134, 356)
        Me.cboInc14.Name = "cboInc14"
        Me.cboInc14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc14.Properties.Appearance.Options.UseFont = True
        Me.cboInc14.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc14.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc14.Size = New System.Drawing.Size(51, 22)
        Me.cboInc14.TabIndex = 291
        Me.cboInc14.Visible = False
        '
        'lblSizeTo7
        '
        Me.lblSizeTo7.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo7.CharacterOnly = False
        Me.lblSizeTo7.Enabled = False
        Me.lblSizeTo7.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo7.EnterKey = False
        Me.lblSizeTo7.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo7.Location = New System.Drawing.Point(80, 182)
        Me.lblSizeTo7.Mandatory = False
        Me.lblSizeTo7.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo7.Name = "lblSizeTo7"
        Me.lblSizeTo7.NumericOnly = False
        Me.lblSizeTo7.ReadOnly = True
        Me.lblSizeTo7.ReplaceApostrophe = False
        Me.lblSizeTo7.ReplaceChar = True
        Me.lblSizeTo7.ReplacePeriod = False
        Me.lblSizeTo7.SelectAllText = False
        Me.lblSizeTo7.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo7.TabIndex = 5
        Me.lblSizeTo7.Tag = "0"
        Me.lblSizeTo7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo7.Visible = False
        '
        'lblSizeFrom7
        '
        Me.lblSizeFrom7.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom7.CharacterOnly = False
        Me.lblSizeFrom7.Enabled = False
        Me.lblSizeFrom7.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom7.EnterKey = False
        Me.lblSizeFrom7.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom7.Location = New System.Drawing.Point(26, 182)
        Me.lblSizeFrom7.Mandatory = False
        Me.lblSizeFrom7.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom7.Name = "lblSizeFrom7"
        Me.lblSizeFrom7.NumericOnly = False
        Me.lblSizeFrom7.ReadOnly = True
        Me.lblSizeFrom7.ReplaceApostrophe = False
        Me.lblSizeFrom7.ReplaceChar = True
        Me.lblSizeFrom7.ReplacePeriod = False
        Me.lblSizeFrom7.SelectAllText = False
        Me.lblSizeFrom7.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom7.TabIndex = 5
        Me.lblSizeFrom7.Tag = "0"
        Me.lblSizeFrom7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom7.Visible = False
        '
        'cboInc13
        '
        Me.cboInc13.EditValue = ""
        Me.cboInc13.Location = New System.Drawing.Point(134, 332)
        Me.cboInc13.Name = "cboInc13"
        Me.cboInc13.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc13.Properties.Appearance.Options.UseFont = True
        Me.cboInc13.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc13.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc13.Size = New System.Drawing.Size(51, 22)
        Me.cboInc13.TabIndex = 291
        Me.cboInc13.Visible = False
        '
        'lblSizeTo9
        '
        Me.lblSizeTo9.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo9.CharacterOnly = False
        Me.lblSizeTo9.Enabled = False
        Me.lblSizeTo9.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo9.EnterKey = False
        Me.lblSizeTo9.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo9.Location = New System.Drawing.Point(80, 231)
        Me.lblSizeTo9.Mandatory = False
        Me.lblSizeTo9.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo9.Name = "lblSizeTo9"
        Me.lblSizeTo9.NumericOnly = False
        Me.lblSizeTo9.ReadOnly = True
        Me.lblSizeTo9.ReplaceApostrophe = False
        Me.lblSizeTo9.ReplaceChar = True
        Me.lblSizeTo9.ReplacePeriod = False
        Me.lblSizeTo9.SelectAllText = False
        Me.lblSizeTo9.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo9.TabIndex = 5
        Me.lblSizeTo9.Tag = "0"
        Me.lblSizeTo9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo9.Visible = False
        '
        'lblSizeFrom9
        '
        Me.lblSizeFrom9.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom9.CharacterOnly = False
        Me.lblSizeFrom9.Enabled = False
        Me.lblSizeFrom9.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom9.EnterKey = False
        Me.lblSizeFrom9.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom9.Location = New System.Drawing.Point(26, 231)
        Me.lblSizeFrom9.Mandatory = False
        Me.lblSizeFrom9.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom9.Name = "lblSizeFrom9"
        Me.lblSizeFrom9.NumericOnly = False
        Me.lblSizeFrom9.ReadOnly = True
        Me.lblSizeFrom9.ReplaceApostrophe = False
        Me.lblSizeFrom9.ReplaceChar = True
        Me.lblSizeFrom9.ReplacePeriod = False
        Me.lblSizeFrom9.SelectAllText = False
        Me.lblSizeFrom9.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom9.TabIndex = 5
        Me.lblSizeFrom9.Tag = "0"
        Me.lblSizeFrom9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom9.Visible = False
        '
        'lblSizeFrom10
        '
        Me.lblSizeFrom10.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom10.CharacterOnly = False
        Me.lblSizeFrom10.Enabled = False
        Me.lblSizeFrom10.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom10.EnterKey = False
        Me.lblSizeFrom10.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom10.Location = New System.Drawing.Point(26, 258)
        Me.lblSizeFrom10.Mandatory = False
        Me.lblSizeFrom10.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom10.Name = "lblSizeFrom10"
        Me.lblSizeFrom10.NumericOnly = False
        Me.lblSizeFrom10.ReadOnly = True
        Me.lblSizeFrom10.ReplaceApostrophe = False
        Me.lblSizeFrom10.ReplaceChar = True
        Me.lblSizeFrom10.ReplacePeriod = False
        Me.lblSizeFrom10.SelectAllText = False
        Me.lblSizeFrom10.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom10.TabIndex = 5
        Me.lblSizeFrom10.Tag = "0"
        Me.lblSizeFrom10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom10.Visible = False
        '
        'cboInc12
        '
        Me.cboInc12.EditValue = ""
        Me.cboInc12.Location = New System.Drawing.Point(134, 308)
        Me.cboInc12.Name = "cboInc12"
        Me.cboInc12.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc12.Properties.Appearance.Options.UseFont = True
        Me.cboInc12.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc12.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc12.Size = New System.Drawing.Size(51, 22)
        Me.cboInc12.TabIndex = 291
        Me.cboInc12.Visible = False
        '
        'lblSizeTo8
        '
        Me.lblSizeTo8.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo8.CharacterOnly = False
        Me.lblSizeTo8.Enabled = False
        Me.lblSizeTo8.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo8.EnterKey = False
        Me.lblSizeTo8.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo8.Location = New System.Drawing.Point(80, 206)
        Me.lblSizeTo8.Mandatory = False
        Me.lblSizeTo8.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo8.Name = "lblSizeTo8"
        Me.lblSizeTo8.NumericOnly = False
        Me.lblSizeTo8.ReadOnly = True
        Me.lblSizeTo8.ReplaceApostrophe = False
        Me.lblSizeTo8.ReplaceChar = True
        Me.lblSizeTo8.ReplacePeriod = False
        Me.lblSizeTo8.SelectAllText = False
        Me.lblSizeTo8.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo8.TabIndex = 5
        Me.lblSizeTo8.Tag = "0"
        Me.lblSizeTo8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo8.Visible = False
        '
        'lblSizeFrom18
        '
        Me.lblSizeFrom18.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom18.CharacterOnly = False
        Me.lblSizeFrom18.Enabled = False
        Me.lblSizeFrom18.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom18.EnterKey = False
        Me.lblSizeFrom18.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom18.Location = New System.Drawing.Point(26, 451)
        Me.lblSizeFrom18.Mandatory = False
        Me.lblSizeFrom18.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom18.Name = "lblSizeFrom18"
        Me.lblSizeFrom18.NumericOnly = False
        Me.lblSizeFrom18.ReadOnly = True
        Me.lblSizeFrom18.ReplaceApostrophe = False
        Me.lblSizeFrom18.ReplaceChar = True
        Me.lblSizeFrom18.ReplacePeriod = False
        Me.lblSizeFrom18.SelectAllText = False
        Me.lblSizeFrom18.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom18.TabIndex = 5
        Me.lblSizeFrom18.Tag = "0"
        Me.lblSizeFrom18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom18.Visible = False
        '
        'lblSizeFrom8
        '
        Me.lblSizeFrom8.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom8.CharacterOnly = False
        Me.lblSizeFrom8.Enabled = False
        Me.lblSizeFrom8.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom8.EnterKey = False
        Me.lblSizeFrom8.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom8.Location = New System.Drawing.Point(26, 206)
        Me.lblSizeFrom8.Mandatory = False
        Me.lblSizeFrom8.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom8.Name = "lblSizeFrom8"
        Me.lblSizeFrom8.NumericOnly = False
        Me.lblSizeFrom8.ReadOnly = True
        Me.lblSizeFrom8.ReplaceApostrophe = False
        Me.lblSizeFrom8.ReplaceChar = True
        Me.lblSizeFrom8.ReplacePeriod = False
        Me.lblSizeFrom8.SelectAllText = False
        Me.lblSizeFrom8.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom8.TabIndex = 5
        Me.lblSizeFrom8.Tag = "0"
        Me.lblSizeFrom8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom8.Visible = False
        '
        'lblSizeTo10
        '
        Me.lblSizeTo10.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo10.CharacterOnly = False
        Me.lblSizeTo10.Enabled = False
        Me.lblSizeTo10.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo10.EnterKey = False
        Me.lblSizeTo10.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo10.Location = New System.Drawing.Point(80, 258)
        Me.lblSizeTo10.Mandatory = False
        Me.lblSizeTo10.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo10.Name = "lblSizeTo10"
        Me.lblSizeTo10.NumericOnly = False
        Me.lblSizeTo10.ReadOnly = True
        Me.lblSizeTo10.ReplaceApostrophe = False
        Me.lblSizeTo10.ReplaceChar = True
        Me.lblSizeTo10.ReplacePeriod = False
        Me.lblSizeTo10.SelectAllText = False
        Me.lblSizeTo10.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo10.TabIndex = 5
        Me.lblSizeTo10.Tag = "0"
        Me.lblSizeTo10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo10.Visible = False
        '
        'lblSizeTo6
        '
        Me.lblSizeTo6.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo6.CharacterOnly = False
        Me.lblSizeTo6.Enabled = False
        Me.lblSizeTo6.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo6.EnterKey = False
        Me.lblSizeTo6.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo6.Location = New System.Drawing.Point(80, 158)
        Me.lblSizeTo6.Mandatory = False
        Me.lblSizeTo6.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo6.Name = "lblSizeTo6"
        Me.lblSizeTo6.NumericOnly = False
        Me.lblSizeTo6.ReadOnly = True
        Me.lblSizeTo6.ReplaceApostrophe = False
        Me.lblSizeTo6.ReplaceChar = True
        Me.lblSizeTo6.ReplacePeriod = False
        Me.lblSizeTo6.SelectAllText = False
        Me.lblSizeTo6.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo6.TabIndex = 5
        Me.lblSizeTo6.Tag = "0"
        Me.lblSizeTo6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo6.Visible = False
        '
        'lblSizeTo18
        '
        Me.lblSizeTo18.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo18.CharacterOnly = False
        Me.lblSizeTo18.Enabled = False
        Me.lblSizeTo18.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo18.EnterKey = False
        Me.lblSizeTo18.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo18.Location = New System.Drawing.Point(80, 451)
        Me.lblSizeTo18.Mandatory = False
        Me.lblSizeTo18.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo18.Name = "lblSizeTo18"
        Me.lblSizeTo18.NumericOnly = False
        Me.lblSizeTo18.ReadOnly = True
        Me.lblSizeTo18.ReplaceApostrophe = False
        Me.lblSizeTo18.ReplaceChar = True
        Me.lblSizeTo18.ReplacePeriod = False
        Me.lblSizeTo18.SelectAllText = False
        Me.lblSizeTo18.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo18.TabIndex = 5
        Me.lblSizeTo18.Tag = "0"
        Me.lblSizeTo18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo18.Visible = False
        '
        'lblSizeFrom6
        '
        Me.lblSizeFrom6.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom6.CharacterOnly = False
        Me.lblSizeFrom6.Enabled = False
        Me.lblSizeFrom6.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom6.EnterKey = False
        Me.lblSizeFrom6.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom6.Location = New System.Drawing.Point(26, 158)
        Me.lblSizeFrom6.Mandatory = False
        Me.lblSizeFrom6.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom6.Name = "lblSizeFrom6"
        Me.lblSizeFrom6.NumericOnly = False
        Me.lblSizeFrom6.ReadOnly = True
        Me.lblSizeFrom6.ReplaceApostrophe = False
        Me.lblSizeFrom6.ReplaceChar = True
        Me.lblSizeFrom6.ReplacePeriod = False
        Me.lblSizeFrom6.SelectAllText = False
        Me.lblSizeFrom6.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom6.TabIndex = 5
        Me.lblSizeFrom6.Tag = "0"
        Me.lblSizeFrom6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom6.Visible = False
        '
        'cboInc11
        '
        Me.cboInc11.EditValue = ""
        Me.cboInc11.Location = New System.Drawing.Point(134, 284)
        Me.cboInc11.Name = "cboInc11"
        Me.cboInc11.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc11.Properties.Appearance.Options.UseFont = True
        Me.cboInc11.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc11.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc11.Size = New System.Drawing.Size(51, 22)
        Me.cboInc11.TabIndex = 291
        Me.cboInc11.Visible = False
        '
        'lblSizeTo5
        '
        Me.lblSizeTo5.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo5.CharacterOnly = False
        Me.lblSizeTo5.Enabled = False
        Me.lblSizeTo5.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo5.EnterKey = False
        Me.lblSizeTo5.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo5.Location = New System.Drawing.Point(80, 134)
        Me.lblSizeTo5.Mandatory = False
        Me.lblSizeTo5.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo5.Name = "lblSizeTo5"
        Me.lblSizeTo5.NumericOnly = False
        Me.lblSizeTo5.ReadOnly = True
        Me.lblSizeTo5.ReplaceApostrophe = False
        Me.lblSizeTo5.ReplaceChar = True
        Me.lblSizeTo5.ReplacePeriod = False
        Me.lblSizeTo5.SelectAllText = False
        Me.lblSizeTo5.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo5.TabIndex = 5
        Me.lblSizeTo5.Tag = "0"
        Me.lblSizeTo5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo5.Visible = False
        '
        'lblSizeTo17
        '
        Me.lblSizeTo17.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo17.CharacterOnly = False
        Me.lblSizeTo17.Enabled = False
        Me.lblSizeTo17.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo17.EnterKey = False
        Me.lblSizeTo17.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo17.Location = New System.Drawing.Point(80, 427)
        Me.lblSizeTo17.Mandatory = False
        Me.lblSizeTo17.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo17.Name = "lblSizeTo17"
        Me.lblSizeTo17.NumericOnly = False
        Me.lblSizeTo17.ReadOnly = True
        Me.lblSizeTo17.ReplaceApostrophe = False
        Me.lblSizeTo17.ReplaceChar = True
        Me.lblSizeTo17.ReplacePeriod = False
        Me.lblSizeTo17.SelectAllText = False
        Me.lblSizeTo17.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo17.TabIndex = 5
        Me.lblSizeTo17.Tag = "0"
        Me.lblSizeTo17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo17.Visible = False
        '
        'lblSizeFrom5
        '
        Me.lblSizeFrom5.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom5.CharacterOnly = False
        Me.lblSizeFrom5.Enabled = False
        Me.lblSizeFrom5.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom5.EnterKey = False
        Me.lblSizeFrom5.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom5.Location = New System.Drawing.Point(26, 134)
        Me.lblSizeFrom5.Mandatory = False
        Me.lblSizeFrom5.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom5.Name = "lblSizeFrom5"
        Me.lblSizeFrom5.NumericOnly = False
        Me.lblSizeFrom5.ReadOnly = True
        Me.lblSizeFrom5.ReplaceApostrophe = False
        Me.lblSizeFrom5.ReplaceChar = True
        Me.lblSizeFrom5.ReplacePeriod = False
        Me.lblSizeFrom5.SelectAllText = False
        Me.lblSizeFrom5.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom5.TabIndex = 5
        Me.lblSizeFrom5.Tag = "0"
        Me.lblSizeFrom5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom5.Visible = False
        '
        'lblSizeFrom11
        '
        Me.lblSizeFrom11.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom11.CharacterOnly = False
        Me.lblSizeFrom11.Enabled = False
        Me.lblSizeFrom11.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom11.EnterKey = False
        Me.lblSizeFrom11.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom11.Location = New System.Drawing.Point(26, 283)
        Me.lblSizeFrom11.Mandatory = False
        Me.lblSizeFrom11.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom11.Name = "lblSizeFrom11"
        Me.lblSizeFrom11.NumericOnly = False
        Me.lblSizeFrom11.ReadOnly = True
        Me.lblSizeFrom11.ReplaceApostrophe = False
        Me.lblSizeFrom11.ReplaceChar = True
        Me.lblSizeFrom11.ReplacePeriod = False
        Me.lblSizeFrom11.SelectAllText = False
        Me.lblSizeFrom11.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom11.TabIndex = 5
        Me.lblSizeFrom11.Tag = "0"
        Me.lblSizeFrom11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom11.Visible = False
        '
        'lblSizeTo4
        '
        Me.lblSizeTo4.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo4.CharacterOnly = False
        Me.lblSizeTo4.Enabled = False
        Me.lblSizeTo4.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo4.EnterKey = False
        Me.lblSizeTo4.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo4.Location = New System.Drawing.Point(80, 110)
        Me.lblSizeTo4.Mandatory = False
        Me.lblSizeTo4.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo4.Name = "lblSizeTo4"
        Me.lblSizeTo4.NumericOnly = False
        Me.lblSizeTo4.ReadOnly = True
        Me.lblSizeTo4.ReplaceApostrophe = False
        Me.lblSizeTo4.ReplaceChar = True
        Me.lblSizeTo4.ReplacePeriod = False
        Me.lblSizeTo4.SelectAllText = False
        Me.lblSizeTo4.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo4.TabIndex = 5
        Me.lblSizeTo4.Tag = "0"
        Me.lblSizeTo4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo4.Visible = False
        '
        'lblSizeFrom17
        '
        Me.lblSizeFrom17.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom17.CharacterOnly = False
        Me.lblSizeFrom17.Enabled = False
        Me.lblSizeFrom17.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom17.EnterKey = False
        Me.lblSizeFrom17.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom17.Location = New System.Drawing.Point(26, 427)
        Me.lblSizeFrom17.Mandatory = False
        Me.lblSizeFrom17.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom17.Name = "lblSizeFrom17"
        Me.lblSizeFrom17.NumericOnly = False
        Me.lblSizeFrom17.ReadOnly = True
        Me.lblSizeFrom17.ReplaceApostrophe = False
        Me.lblSizeFrom17.ReplaceChar = True
        Me.lblSizeFrom17.ReplacePeriod = False
        Me.lblSizeFrom17.SelectAllText = False
        Me.lblSizeFrom17.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom17.TabIndex = 5
        Me.lblSizeFrom17.Tag = "0"
        Me.lblSizeFrom17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom17.Visible = False
        '
        'lblSizeFrom4
        '
        Me.lblSizeFrom4.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom4.CharacterOnly = False
        Me.lblSizeFrom4.Enabled = False
        Me.lblSizeFrom4.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom4.EnterKey = False
        Me.lblSizeFrom4.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom4.Location = New System.Drawing.Point(26, 110)
        Me.lblSizeFrom4.Mandatory = False
        Me.lblSizeFrom4.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom4.Name = "lblSizeFrom4"
        Me.lblSizeFrom4.NumericOnly = False
        Me.lblSizeFrom4.ReadOnly = True
        Me.lblSizeFrom4.ReplaceApostrophe = False
        Me.lblSizeFrom4.ReplaceChar = True
        Me.lblSizeFrom4.ReplacePeriod = False
        Me.lblSizeFrom4.SelectAllText = False
        Me.lblSizeFrom4.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom4.TabIndex = 5
        Me.lblSizeFrom4.Tag = "0"
        Me.lblSizeFrom4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom4.Visible = False
        '
        'cboInc10
        '
        Me.cboInc10.EditValue = ""
        Me.cboInc10.Location = New System.Drawing.Point(134, 258)
        Me.cboInc10.Name = "cboInc10"
        Me.cboInc10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc10.Properties.Appearance.Options.UseFont = True
        Me.cboInc10.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboInc10.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboInc10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInc10.Size = New System.Drawing.Size(51, 22)
        Me.cboInc10.TabIndex = 291
        Me.cboInc10.Visible = False
        '
        'lblSizeTo3
        '
        Me.lblSizeTo3.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo3.CharacterOnly = False
        Me.lblSizeTo3.Enabled = False
        Me.lblSizeTo3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo3.EnterKey = False
        Me.lblSizeTo3.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo3.Location = New System.Drawing.Point(80, 86)
        Me.lblSizeTo3.Mandatory = False
        Me.lblSizeTo3.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo3.Name = "lblSizeTo3"
        Me.lblSizeTo3.NumericOnly = False
        Me.lblSizeTo3.ReadOnly = True
        Me.lblSizeTo3.ReplaceApostrophe = False
        Me.lblSizeTo3.ReplaceChar = True
        Me.lblSizeTo3.ReplacePeriod = False
        Me.lblSizeTo3.SelectAllText = False
        Me.lblSizeTo3.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo3.TabIndex = 5
        Me.lblSizeTo3.Tag = "0"
        Me.lblSizeTo3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo3.Visible = False
        '
        'lblSizeTo16
        '
        Me.lblSizeTo16.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo16.CharacterOnly = False
        Me.lblSizeTo16.Enabled = False
        Me.lblSizeTo16.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo16.EnterKey = False
        Me.lblSizeTo16.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo16.Location = New System.Drawing.Point(80, 403)
        Me.lblSizeTo16.Mandatory = False
        Me.lblSizeTo16.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo16.Name = "lblSizeTo16"
        Me.lblSizeTo16.NumericOnly = False
        Me.lblSizeTo16.ReadOnly = True
        Me.lblSizeTo16.ReplaceApostrophe = False
        Me.lblSizeTo16.ReplaceChar = True
        Me.lblSizeTo16.ReplacePeriod = False
        Me.lblSizeTo16.SelectAllText = False
        Me.lblSizeTo16.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo16.TabIndex = 5
        Me.lblSizeTo16.Tag = "0"
        Me.lblSizeTo16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo16.Visible = False
        '
        'lblSizeFrom3
        '
        Me.lblSizeFrom3.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom3.CharacterOnly = False
        Me.lblSizeFrom3.Enabled = False
        Me.lblSizeFrom3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom3.EnterKey = False
        Me.lblSizeFrom3.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom3.Location = New System.Drawing.Point(26, 86)
        Me.lblSizeFrom3.Mandatory = False
        Me.lblSizeFrom3.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom3.Name = "lblSizeFrom3"
        Me.lblSizeFrom3.NumericOnly = False
        Me.lblSizeFrom3.ReadOnly = True
        Me.lblSizeFrom3.ReplaceApostrophe = False
        Me.lblSizeFrom3.ReplaceChar = True
        Me.lblSizeFrom3.ReplacePeriod = False
        Me.lblSizeFrom3.SelectAllText = False
        Me.lblSizeFrom3.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom3.TabIndex = 5
        Me.lblSizeFrom3.Tag = "0"
        Me.lblSizeFrom3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom3.Visible = False
        '
        'lblSizeTo11
        '
        Me.lblSizeTo11.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo11.CharacterOnly = False
        Me.lblSizeTo11.Enabled = False
        Me.lblSizeTo11.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo11.EnterKey = False
        Me.lblSizeTo11.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo11.Location = New System.Drawing.Point(80, 283)
        Me.lblSizeTo11.Mandatory = False
        Me.lblSizeTo11.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo11.Name = "lblSizeTo11"
        Me.lblSizeTo11.NumericOnly = False
        Me.lblSizeTo11.ReadOnly = True
        Me.lblSizeTo11.ReplaceApostrophe = False
        Me.lblSizeTo11.ReplaceChar = True
        Me.lblSizeTo11.ReplacePeriod = False
        Me.lblSizeTo11.SelectAllText = False
        Me.lblSizeTo11.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo11.TabIndex = 5
        Me.lblSizeTo11.Tag = "0"
        Me.lblSizeTo11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo11.Visible = False
        '
        'lblSizeTo2
        '
        Me.lblSizeTo2.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo2.CharacterOnly = False
        Me.lblSizeTo2.Enabled = False
        Me.lblSizeTo2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo2.EnterKey = False
        Me.lblSizeTo2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo2.Location = New System.Drawing.Point(80, 62)
        Me.lblSizeTo2.Mandatory = False
        Me.lblSizeTo2.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo2.Name = "lblSizeTo2"
        Me.lblSizeTo2.NumericOnly = False
        Me.lblSizeTo2.ReadOnly = True
        Me.lblSizeTo2.ReplaceApostrophe = False
        Me.lblSizeTo2.ReplaceChar = True
        Me.lblSizeTo2.ReplacePeriod = False
        Me.lblSizeTo2.SelectAllText = False
        Me.lblSizeTo2.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo2.TabIndex = 5
        Me.lblSizeTo2.Tag = "0"
        Me.lblSizeTo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo2.Visible = False
        '
        'lblSizeFrom16
        '
        Me.lblSizeFrom16.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom16.CharacterOnly = False
        Me.lblSizeFrom16.Enabled = False
        Me.lblSizeFrom16.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom16.EnterKey = False
        Me.lblSizeFrom16.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom16.Location = New System.Drawing.Point(26, 403)
        Me.lblSizeFrom16.Mandatory = False
        Me.lblSizeFrom16.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom16.Name = "lblSizeFrom16"
        Me.lblSizeFrom16.NumericOnly = False
        Me.lblSizeFrom16.ReadOnly = True
        Me.lblSizeFrom16.ReplaceApostrophe = False
        Me.lblSizeFrom16.ReplaceChar = True
        Me.lblSizeFrom16.ReplacePeriod = False
        Me.lblSizeFrom16.SelectAllText = False
        Me.lblSizeFrom16.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom16.TabIndex = 5
        Me.lblSizeFrom16.Tag = "0"
        Me.lblSizeFrom16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom16.Visible = False
        '
        'lblSizeFrom2
        '
        Me.lblSizeFrom2.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom2.CharacterOnly = False
        Me.lblSizeFrom2.Enabled = False
        Me.lblSizeFrom2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom2.EnterKey = False
        Me.lblSizeFrom2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom2.Location = New System.Drawing.Point(26, 62)
        Me.lblSizeFrom2.Mandatory = False
        Me.lblSizeFrom2.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom2.Name = "lblSizeFrom2"
        Me.lblSizeFrom2.NumericOnly = False
        Me.lblSizeFrom2.ReadOnly = True
        Me.lblSizeFrom2.ReplaceApostrophe = False
        Me.lblSizeFrom2.ReplaceChar = True
        Me.lblSizeFrom2.ReplacePeriod = False
        Me.lblSizeFrom2.SelectAllText = False
        Me.lblSizeFrom2.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom2.TabIndex = 5
        Me.lblSizeFrom2.Tag = "0"
        Me.lblSizeFrom2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom2.Visible = False
        '
        'lblSizeFrom12
        '
        Me.lblSizeFrom12.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom12.CharacterOnly = False
        Me.lblSizeFrom12.Enabled = False
        Me.lblSizeFrom12.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom12.EnterKey = False
        Me.lblSizeFrom12.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom12.Location = New System.Drawing.Point(26, 307)
        Me.lblSizeFrom12.Mandatory = False
        Me.lblSizeFrom12.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom12.Name = "lblSizeFrom12"
        Me.lblSizeFrom12.NumericOnly = False
        Me.lblSizeFrom12.ReadOnly = True
        Me.lblSizeFrom12.ReplaceApostrophe = False
        Me.lblSizeFrom12.ReplaceChar = True
        Me.lblSizeFrom12.ReplacePeriod = False
        Me.lblSizeFrom12.SelectAllText = False
        Me.lblSizeFrom12.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom12.TabIndex = 5
        Me.lblSizeFrom12.Tag = "0"
        Me.lblSizeFrom12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom12.Visible = False
        '
        'lblSizeTo1
        '
        Me.lblSizeTo1.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo1.CharacterOnly = False
        Me.lblSizeTo1.Enabled = False
        Me.lblSizeTo1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo1.EnterKey = False
        Me.lblSizeTo1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo1.Location = New System.Drawing.Point(80, 38)
        Me.lblSizeTo1.Mandatory = False
        Me.lblSizeTo1.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo1.Name = "lblSizeTo1"
        Me.lblSizeTo1.NumericOnly = False
        Me.lblSizeTo1.ReadOnly = True
        Me.lblSizeTo1.ReplaceApostrophe = False
        Me.lblSizeTo1.ReplaceChar = True
        Me.lblSizeTo1.ReplacePeriod = False
        Me.lblSizeTo1.SelectAllText = False
        Me.lblSizeTo1.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo1.TabIndex = 5
        Me.lblSizeTo1.Tag = "0"
        Me.lblSizeTo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo1.Visible = False
        '
        'lblSizeTo15
        '
        Me.lblSizeTo15.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo15.CharacterOnly = False
        Me.lblSizeTo15.Enabled = False
        Me.lblSizeTo15.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo15.EnterKey = False
        Me.lblSizeTo15.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo15.Location = New System.Drawing.Point(80, 379)
        Me.lblSizeTo15.Mandatory = False
        Me.lblSizeTo15.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo15.Name = "lblSizeTo15"
        Me.lblSizeTo15.NumericOnly = False
        Me.lblSizeTo15.ReadOnly = True
        Me.lblSizeTo15.ReplaceApostrophe = False
        Me.lblSizeTo15.ReplaceChar = True
        Me.lblSizeTo15.ReplacePeriod = False
        Me.lblSizeTo15.SelectAllText = False
        Me.lblSizeTo15.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo15.TabIndex = 5
        Me.lblSizeTo15.Tag = "0"
        Me.lblSizeTo15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo15.Visible = False
        '
        'lblSizeFrom1
        '
        Me.lblSizeFrom1.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom1.CharacterOnly = False
        Me.lblSizeFrom1.Enabled = False
        Me.lblSizeFrom1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom1.EnterKey = False
        Me.lblSizeFrom1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom1.Location = New System.Drawing.Point(26, 38)
        Me.lblSizeFrom1.Mandatory = False
        Me.lblSizeFrom1.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom1.Name = "lblSizeFrom1"
        Me.lblSizeFrom1.NumericOnly = False
        Me.lblSizeFrom1.ReadOnly = True
        Me.lblSizeFrom1.ReplaceApostrophe = False
        Me.lblSizeFrom1.ReplaceChar = True
        Me.lblSizeFrom1.ReplacePeriod = False
        Me.lblSizeFrom1.SelectAllText = False
        Me.lblSizeFrom1.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom1.TabIndex = 5
        Me.lblSizeFrom1.Tag = "0"
        Me.lblSizeFrom1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom1.Visible = False
        '
        'lblSizeTo12
        '
        Me.lblSizeTo12.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo12.CharacterOnly = False
        Me.lblSizeTo12.Enabled = False
        Me.lblSizeTo12.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo12.EnterKey = False
        Me.lblSizeTo12.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo12.Location = New System.Drawing.Point(80, 307)
        Me.lblSizeTo12.Mandatory = False
        Me.lblSizeTo12.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo12.Name = "lblSizeTo12"
        Me.lblSizeTo12.NumericOnly = False
        Me.lblSizeTo12.ReadOnly = True
        Me.lblSizeTo12.ReplaceApostrophe = False
        Me.lblSizeTo12.ReplaceChar = True
        Me.lblSizeTo12.ReplacePeriod = False
        Me.lblSizeTo12.SelectAllText = False
        Me.lblSizeTo12.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo12.TabIndex = 5
        Me.lblSizeTo12.Tag = "0"
        Me.lblSizeTo12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo12.Visible = False
        '
        'lblSizeTo0
        '
        Me.lblSizeTo0.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo0.CharacterOnly = False
        Me.lblSizeTo0.Enabled = False
        Me.lblSizeTo0.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo0.EnterKey = False
        Me.lblSizeTo0.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo0.Location = New System.Drawing.Point(80, 13)
        Me.lblSizeTo0.Mandatory = False
        Me.lblSizeTo0.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo0.Name = "lblSizeTo0"
        Me.lblSizeTo0.NumericOnly = False
        Me.lblSizeTo0.ReadOnly = True
        Me.lblSizeTo0.ReplaceApostrophe = False
        Me.lblSizeTo0.ReplaceChar = True
        Me.lblSizeTo0.ReplacePeriod = False
        Me.lblSizeTo0.SelectAllText = False
        Me.lblSizeTo0.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo0.TabIndex = 5
        Me.lblSizeTo0.Tag = "0"
        Me.lblSizeTo0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo0.Visible = False
        '
        'lblSizeFrom15
        '
        Me.lblSizeFrom15.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom15.CharacterOnly = False
        Me.lblSizeFrom15.Enabled = False
        Me.lblSizeFrom15.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom15.EnterKey = False
        Me.lblSizeFrom15.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom15.Location = New System.Drawing.Point(26, 379)
        Me.lblSizeFrom15.Mandatory = False
        Me.lblSizeFrom15.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom15.Name = "lblSizeFrom15"
        Me.lblSizeFrom15.NumericOnly = False
        Me.lblSizeFrom15.ReadOnly = True
        Me.lblSizeFrom15.ReplaceApostrophe = False
        Me.lblSizeFrom15.ReplaceChar = True
        Me.lblSizeFrom15.ReplacePeriod = False
        Me.lblSizeFrom15.SelectAllText = False
        Me.lblSizeFrom15.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom15.TabIndex = 5
        Me.lblSizeFrom15.Tag = "0"
        Me.lblSizeFrom15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom15.Visible = False
        '
        'lblSizeFrom0
        '
        Me.lblSizeFrom0.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom0.CharacterOnly = False
        Me.lblSizeFrom0.Enabled = False
        Me.lblSizeFrom0.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom0.EnterKey = False
        Me.lblSizeFrom0.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom0.Location = New System.Drawing.Point(26, 13)
        Me.lblSizeFrom0.Mandatory = False
        Me.lblSizeFrom0.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom0.Name = "lblSizeFrom0"
        Me.lblSizeFrom0.NumericOnly = False
        Me.lblSizeFrom0.ReadOnly = True
        Me.lblSizeFrom0.ReplaceApostrophe = False
        Me.lblSizeFrom0.ReplaceChar = True
        Me.lblSizeFrom0.ReplacePeriod = False
        Me.lblSizeFrom0.SelectAllText = False
        Me.lblSizeFrom0.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom0.TabIndex = 5
        Me.lblSizeFrom0.Tag = "0"
        Me.lblSizeFrom0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom0.Visible = False
        '
        'lblSizeFrom13
        '
        Me.lblSizeFrom13.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom13.CharacterOnly = False
        Me.lblSizeFrom13.Enabled = False
        Me.lblSizeFrom13.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom13.EnterKey = False
        Me.lblSizeFrom13.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom13.Location = New System.Drawing.Point(26, 331)
        Me.lblSizeFrom13.Mandatory = False
        Me.lblSizeFrom13.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom13.Name = "lblSizeFrom13"
        Me.lblSizeFrom13.NumericOnly = False
        Me.lblSizeFrom13.ReadOnly = True
        Me.lblSizeFrom13.ReplaceApostrophe = False
        Me.lblSizeFrom13.ReplaceChar = True
        Me.lblSizeFrom13.ReplacePeriod = False
        Me.lblSizeFrom13.SelectAllText = False
        Me.lblSizeFrom13.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom13.TabIndex = 5
        Me.lblSizeFrom13.Tag = "0"
        Me.lblSizeFrom13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom13.Visible = False
        '
        'lblSizeFrom14
        '
        Me.lblSizeFrom14.BackColor = System.Drawing.Color.Snow
        Me.lblSizeFrom14.CharacterOnly = False
        Me.lblSizeFrom14.Enabled = False
        Me.lblSizeFrom14.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeFrom14.EnterKey = False
        Me.lblSizeFrom14.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeFrom14.Location = New System.Drawing.Point(26, 355)
        Me.lblSizeFrom14.Mandatory = False
        Me.lblSizeFrom14.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeFrom14.Name = "lblSizeFrom14"
        Me.lblSizeFrom14.NumericOnly = False
        Me.lblSizeFrom14.ReadOnly = True
        Me.lblSizeFrom14.ReplaceApostrophe = False
        Me.lblSizeFrom14.ReplaceChar = True
        Me.lblSizeFrom14.ReplacePeriod = False
        Me.lblSizeFrom14.SelectAllText = False
        Me.lblSizeFrom14.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeFrom14.TabIndex = 5
        Me.lblSizeFrom14.Tag = "0"
        Me.lblSizeFrom14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeFrom14.Visible = False
        '
        'lblSizeTo14
        '
        Me.lblSizeTo14.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo14.CharacterOnly = False
        Me.lblSizeTo14.Enabled = False
        Me.lblSizeTo14.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo14.EnterKey = False
        Me.lblSizeTo14.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo14.Location = New System.Drawing.Point(80, 355)
        Me.lblSizeTo14.Mandatory = False
        Me.lblSizeTo14.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo14.Name = "lblSizeTo14"
        Me.lblSizeTo14.NumericOnly = False
        Me.lblSizeTo14.ReadOnly = True
        Me.lblSizeTo14.ReplaceApostrophe = False
        Me.lblSizeTo14.ReplaceChar = True
        Me.lblSizeTo14.ReplacePeriod = False
        Me.lblSizeTo14.SelectAllText = False
        Me.lblSizeTo14.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo14.TabIndex = 5
        Me.lblSizeTo14.Tag = "0"
        Me.lblSizeTo14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo14.Visible = False
        '
        'lblSizeTo13
        '
        Me.lblSizeTo13.BackColor = System.Drawing.Color.Snow
        Me.lblSizeTo13.CharacterOnly = False
        Me.lblSizeTo13.Enabled = False
        Me.lblSizeTo13.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSizeTo13.EnterKey = False
        Me.lblSizeTo13.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSizeTo13.Location = New System.Drawing.Point(80, 331)
        Me.lblSizeTo13.Mandatory = False
        Me.lblSizeTo13.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSizeTo13.Name = "lblSizeTo13"
        Me.lblSizeTo13.NumericOnly = False
        Me.lblSizeTo13.ReadOnly = True
        Me.lblSizeTo13.ReplaceApostrophe = False
        Me.lblSizeTo13.ReplaceChar = True
        Me.lblSizeTo13.ReplacePeriod = False
        Me.lblSizeTo13.SelectAllText = False
        Me.lblSizeTo13.Size = New System.Drawing.Size(48, 24)
        Me.lblSizeTo13.TabIndex = 5
        Me.lblSizeTo13.Tag = "0"
        Me.lblSizeTo13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSizeTo13.Visible = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.chkExpand)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(344, 52)
        Me.PanelControl1.TabIndex = 340
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.cmbBodyType)
        Me.PanelControl2.Controls.Add(Me.Label9)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(353, 3)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(304, 52)
        Me.PanelControl2.TabIndex = 341
        '
        'cmbBodyType
        '
        Me.cmbBodyType.Location = New System.Drawing.Point(126, 14)
        Me.cmbBodyType.Name = "cmbBodyType"
        Me.cmbBodyType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBodyType.Properties.Appearance.Options.UseFont = True
        Me.cmbBodyType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbBodyType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBodyType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBodyType.Properties.Items.AddRange(New Object() {"Women", "Men", "Children"})
        Me.cmbBodyType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBodyType.Size = New System.Drawing.Size(158, 22)
        Me.cmbBodyType.TabIndex = 293
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(21, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 17)
        Me.Label9.TabIndex = 294
        Me.Label9.Text = "Body Type:"
        '
        'pnlInc
        '
        Me.pnlInc.Controls.Add(Me.chkSetGradeInc)
        Me.pnlInc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlInc.Location = New System.Drawing.Point(974, 3)
        Me.pnlInc.Name = "pnlInc"
        Me.pnlInc.Size = New System.Drawing.Size(255, 52)
        Me.pnlInc.TabIndex = 342
        '
        'chkSetGradeInc
        '
        Me.chkSetGradeInc.Location = New System.Drawing.Point(17, 14)
        Me.chkSetGradeInc.Name = "chkSetGradeInc"
        Me.chkSetGradeInc.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.chkSetGradeInc.Properties.Appearance.Options.UseFont = True
        Me.chkSetGradeInc.Properties.Caption = "Set all grade increments"
        Me.chkSetGradeInc.Size = New System.Drawing.Size(217, 22)
        Me.chkSetGradeInc.TabIndex = 333
        Me.chkSetGradeInc.Tag = "1"
        '
        'GroupControl7
        '
        Me.GroupControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl7.Appearance.Options.UseBackColor = True
        Me.GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl7.AppearanceCaption.Options.UseFont = True
        Me.GroupControl7.Controls.Add(Me.XtraScrollableControl7)
        Me.GroupControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl7.Location = New System.Drawing.Point(663, 405)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(305, 196)
        Me.GroupControl7.TabIndex = 339
        Me.GroupControl7.Text = "Table Description"
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl7.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl7.Controls.Add(Me.txtNotes)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl7.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(301, 169)
        Me.XtraScrollableControl7.TabIndex = 0
        '
        'txtNotes
        '
        Me.txtNotes.CharacterOnly = False
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtNotes.EnterKey = False
        Me.txtNotes.Location = New System.Drawing.Point(0, 0)
        Me.txtNotes.Mandatory = False
        Me.txtNotes.MandatoryColor = System.Drawing.Color.Empty
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.NumericOnly = False
        Me.txtNotes.ReplaceApostrophe = False
        Me.txtNotes.ReplaceChar = True
        Me.txtNotes.ReplacePeriod = False
        Me.txtNotes.SelectAllText = False
        Me.txtNotes.Size = New System.Drawing.Size(301, 169)
        Me.txtNotes.TabIndex = 6
        Me.txtNotes.Tag = "1"
        Me.txtNotes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(663, 3)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(305, 52)
        Me.PanelControl4.TabIndex = 343
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.BarDockControl1)
        Me.barTools.DockControls.Add(Me.BarDockControl2)
        Me.barTools.DockControls.Add(Me.BarDockControl3)
        Me.barTools.DockControls.Add(Me.BarDockControl4)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnCopy, Me.btnNext, Me.btnBack, Me.btnOpen, Me.btnSave, Me.btnDelete, Me.btnNew, Me.btnRenumber, Me.btnHelp, Me.lblScreen, Me.BarButtonItem6, Me.btnImport})
        Me.barTools.MaxItemId = 23
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnBack, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNew, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnImport, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnCopy, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnRenumber, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNext, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Create Tables"
        Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblScreen.Id = 16
        Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnBack
        '
        Me.btnBack.Caption = "Back"
        Me.btnBack.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnBack.Id = 6
        Me.btnBack.ImageOptions.Image = CType(resources.GetObject("btnBack.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBack.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ItemAppearance.Normal.Options.UseFont = True
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Tag = ""
        '
        'btnNew
        '
        Me.btnNew.Caption = "New"
        Me.btnNew.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnNew.Id = 10
        Me.btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNew.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnNew.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Tag = ""
        '
        'btnOpen
        '
        Me.btnOpen.Caption = "Open"
        Me.btnOpen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnOpen.Id = 7
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Tag = ""
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSave.Id = 8
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Tag = ""
        '
        'btnImport
        '
        Me.btnImport.Caption = "Import"
        Me.btnImport.Id = 22
        Me.btnImport.ImageOptions.Image = CType(resources.GetObject("btnImport.ImageOptions.Image"), System.Drawing.Image)
        Me.btnImport.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnImport.ItemAppearance.Normal.Options.UseFont = True
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnCopy
        '
        Me.btnCopy.Caption = "Copy"
        Me.btnCopy.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnCopy.Id = 0
        Me.btnCopy.ImageOptions.Image = CType(resources.GetObject("btnCopy.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCopy.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.ItemAppearance.Normal.Options.UseFont = True
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Tag = ""
        '
        'btnDelete
        '
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDelete.Id = 9
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDelete.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = ""
        '
        'btnRenumber
        '
        Me.btnRenumber.Caption = "Renumber"
        Me.btnRenumber.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnRenumber.Id = 12
        Me.btnRenumber.ImageOptions.Image = CType(resources.GetObject("btnRenumber.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRenumber.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnRenumber.ItemAppearance.Normal.Options.UseFont = True
        Me.btnRenumber.Name = "btnRenumber"
        Me.btnRenumber.Tag = ""
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHelp.Id = 13
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = ""
        '
        'btnNext
        '
        Me.btnNext.Caption = "Next"
        Me.btnNext.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnNext.Enabled = False
        Me.btnNext.Id = 2
        Me.btnNext.ImageOptions.Image = CType(resources.GetObject("btnNext.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNext.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnNext.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Tag = ""
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Manager = Me.barTools
        Me.BarDockControl1.Size = New System.Drawing.Size(1232, 49)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 653)
        Me.BarDockControl2.Manager = Me.barTools
        Me.BarDockControl2.Size = New System.Drawing.Size(1232, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 49)
        Me.BarDockControl3.Manager = Me.barTools
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 604)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1232, 49)
        Me.BarDockControl4.Manager = Me.barTools
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 604)
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Renumber"
        Me.BarButtonItem6.Id = 21
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'CD1
        '
        '
        'frmCreateCGRTable
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1232, 653)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Name = "frmCreateCGRTable"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create Coordinate Grade Rule Tables"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraVertical, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraVertical.ResumeLayout(False)
        Me.XtraScrollableControl12.ResumeLayout(False)
        Me.XtraScrollableControl12.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.PerformLayout()
        CType(Me.cboTableType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSizeRange.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDarts4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDarts6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDarts5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDarts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUnits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUnits.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.optFraction2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFraction1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFraction0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        Me.XtraScrollableControl6.PerformLayout()
        CType(Me.optTemplate0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optTemplate1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSizes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSizes.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        Me.XtraScrollableControl4.PerformLayout()
        CType(Me.cboInc9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInc10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.cmbBodyType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlInc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInc.ResumeLayout(False)
        CType(Me.chkSetGradeInc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.XtraScrollableControl7.ResumeLayout(False)
        Me.XtraScrollableControl7.PerformLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

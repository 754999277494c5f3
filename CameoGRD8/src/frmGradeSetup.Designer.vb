<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGradeSetup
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGradeSetup))
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.tvPatterns = New System.Windows.Forms.TreeView()
        Me.imgPatterns = New System.Windows.Forms.ImageList(Me.components)
        Me.chkShowDetails = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.Width4 = New DevExpress.XtraEditors.CheckButton()
        Me.Width3 = New DevExpress.XtraEditors.CheckButton()
        Me.Width2 = New DevExpress.XtraEditors.CheckButton()
        Me.Width1 = New DevExpress.XtraEditors.CheckButton()
        Me.Width0 = New DevExpress.XtraEditors.CheckButton()
        Me.cboShowView = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboShowBodyType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkLineTypes = New DevExpress.XtraEditors.CheckEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboShowSeason = New DevExpress.XtraEditors.ComboBoxEdit()
        Me._Label3_3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboShowGarment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.grpGradeRuleTable = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboRuleTable = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.chkShowAllStyles = New DevExpress.XtraEditors.CheckEdit()
        Me.tvStyles = New System.Windows.Forms.TreeView()
        Me.imgStyles = New System.Windows.Forms.ImageList(Me.components)
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.btnBack = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNext = New DevExpress.XtraBars.BarButtonItem()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.chkShowDetails.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.cboShowView.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowBodyType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLineTypes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowSeason.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowGarment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpGradeRuleTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGradeRuleTable.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.cboRuleTable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.chkShowAllStyles.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl6
        '
        Me.GroupControl6.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl6.Appearance.Options.UseFont = True
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.Controls.Add(Me.CAD1)
        Me.GroupControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl6.Location = New System.Drawing.Point(726, 14)
        Me.GroupControl6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupControl6.Name = "GroupControl6"
        Me.TableLayoutPanel1.SetRowSpan(Me.GroupControl6, 2)
        Me.GroupControl6.Size = New System.Drawing.Size(487, 392)
        Me.GroupControl6.TabIndex = 331
        Me.GroupControl6.Text = "Patterns"
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(2, 25)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(483, 365)
        Me.CAD1.TabIndex = 293
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl5.Appearance.Options.UseFont = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.tvPatterns)
        Me.GroupControl5.Controls.Add(Me.chkShowDetails)
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl5.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(487, 325)
        Me.GroupControl5.TabIndex = 332
        Me.GroupControl5.Text = "Pattern Details"
        '
        'tvPatterns
        '
        Me.tvPatterns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvPatterns.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvPatterns.ImageIndex = 0
        Me.tvPatterns.ImageList = Me.imgPatterns
        Me.tvPatterns.Location = New System.Drawing.Point(2, 25)
        Me.tvPatterns.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tvPatterns.Name = "tvPatterns"
        Me.tvPatterns.SelectedImageIndex = 0
        Me.tvPatterns.Size = New System.Drawing.Size(483, 298)
        Me.tvPatterns.TabIndex = 328
        '
        'imgPatterns
        '
        Me.imgPatterns.ImageStream = CType(resources.GetObject("imgPatterns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgPatterns.TransparentColor = System.Drawing.Color.Transparent
        Me.imgPatterns.Images.SetKeyName(0, "B0.png")
        Me.imgPatterns.Images.SetKeyName(1, "B1.png")
        Me.imgPatterns.Images.SetKeyName(2, "B2.png")
        Me.imgPatterns.Images.SetKeyName(3, "B3.png")
        Me.imgPatterns.Images.SetKeyName(4, "B4.png")
        Me.imgPatterns.Images.SetKeyName(5, "B5.png")
        Me.imgPatterns.Images.SetKeyName(6, "B6.png")
        Me.imgPatterns.Images.SetKeyName(7, "B7.png")
        Me.imgPatterns.Images.SetKeyName(8, "B8.png")
        Me.imgPatterns.Images.SetKeyName(9, "B9.png")
        Me.imgPatterns.Images.SetKeyName(10, "B10.png")
        Me.imgPatterns.Images.SetKeyName(11, "B11.png")
        '
        'chkShowDetails
        '
        Me.chkShowDetails.EditValue = True
        Me.chkShowDetails.Enabled = False
        Me.chkShowDetails.Location = New System.Drawing.Point(238, 2)
        Me.chkShowDetails.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkShowDetails.Name = "chkShowDetails"
        Me.chkShowDetails.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowDetails.Properties.Appearance.Options.UseFont = True
        Me.chkShowDetails.Properties.Caption = "Show Details"
        Me.chkShowDetails.Size = New System.Drawing.Size(120, 20)
        Me.chkShowDetails.TabIndex = 292
        Me.chkShowDetails.TabStop = False
        Me.chkShowDetails.Tag = "6"
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.GroupControl2.Appearance.Options.UseFont = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl2)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(3, 14)
        Me.GroupControl2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(357, 359)
        Me.GroupControl2.TabIndex = 328
        Me.GroupControl2.Text = "Select Styles to Show"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.Width4)
        Me.XtraScrollableControl2.Controls.Add(Me.Width3)
        Me.XtraScrollableControl2.Controls.Add(Me.Width2)
        Me.XtraScrollableControl2.Controls.Add(Me.Width1)
        Me.XtraScrollableControl2.Controls.Add(Me.Width0)
        Me.XtraScrollableControl2.Controls.Add(Me.cboShowView)
        Me.XtraScrollableControl2.Controls.Add(Me.Label1)
        Me.XtraScrollableControl2.Controls.Add(Me.cboShowBodyType)
        Me.XtraScrollableControl2.Controls.Add(Me.chkLineTypes)
        Me.XtraScrollableControl2.Controls.Add(Me.Label11)
        Me.XtraScrollableControl2.Controls.Add(Me.cboShowSeason)
        Me.XtraScrollableControl2.Controls.Add(Me._Label3_3)
        Me.XtraScrollableControl2.Controls.Add(Me.Label9)
        Me.XtraScrollableControl2.Controls.Add(Me.Label2)
        Me.XtraScrollableControl2.Controls.Add(Me.Label8)
        Me.XtraScrollableControl2.Controls.Add(Me.cboShowGarment)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(353, 332)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'Width4
        '
        Me.Width4.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Width4.Appearance.ForeColor = System.Drawing.Color.Transparent
        Me.Width4.Appearance.Options.UseFont = True
        Me.Width4.Appearance.Options.UseForeColor = True
        Me.Width4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.Width4.GroupIndex = 5
        Me.Width4.ImageOptions.Image = CType(resources.GetObject("Width4.ImageOptions.Image"), System.Drawing.Image)
        Me.Width4.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.Width4.Location = New System.Drawing.Point(235, 223)
        Me.Width4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Width4.Name = "Width4"
        Me.Width4.Size = New System.Drawing.Size(32, 32)
        Me.Width4.TabIndex = 354
        Me.Width4.TabStop = False
        Me.Width4.Tag = "4"
        '
        'Width3
        '
        Me.Width3.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Width3.Appearance.ForeColor = System.Drawing.Color.Transparent
        Me.Width3.Appearance.Options.UseFont = True
        Me.Width3.Appearance.Options.UseForeColor = True
        Me.Width3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.Width3.GroupIndex = 5
        Me.Width3.ImageOptions.Image = CType(resources.GetObject("Width3.ImageOptions.Image"), System.Drawing.Image)
        Me.Width3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.Width3.Location = New System.Drawing.Point(187, 223)
        Me.Width3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Width3.Name = "Width3"
        Me.Width3.Size = New System.Drawing.Size(32, 32)
        Me.Width3.TabIndex = 353
        Me.Width3.TabStop = False
        Me.Width3.Tag = "3"
        '
        'Width2
        '
        Me.Width2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Width2.Appearance.ForeColor = System.Drawing.Color.Transparent
        Me.Width2.Appearance.Options.UseFont = True
        Me.Width2.Appearance.Options.UseForeColor = True
        Me.Width2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.Width2.GroupIndex = 5
        Me.Width2.ImageOptions.Image = CType(resources.GetObject("Width2.ImageOptions.Image"), System.Drawing.Image)
        Me.Width2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.Width2.Location = New System.Drawing.Point(140, 223)
        Me.Width2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Width2.Name = "Width2"
        Me.Width2.Size = New System.Drawing.Size(32, 32)
        Me.Width2.TabIndex = 352
        Me.Width2.TabStop = False
        Me.Width2.Tag = "2"
        '
        'Width1
        '
        Me.Width1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Width1.Appearance.ForeColor = System.Drawing.Color.Transparent
        Me.Width1.Appearance.Options.UseFont = True
        Me.Width1.Appearance.Options.UseForeColor = True
        Me.Width1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.Width1.GroupIndex = 5
        Me.Width1.ImageOptions.Image = CType(resources.GetObject("Width1.ImageOptions.Image"), System.Drawing.Image)
        Me.Width1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.Width1.Location = New System.Drawing.Point(93, 223)
        Me.Width1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Width1.Name = "Width1"
        Me.Width1.Size = New System.Drawing.Size(32, 32)
        Me.Width1.TabIndex = 351
        Me.Width1.TabStop = False
        Me.Width1.Tag = "1"
        '
        'Width0
        '
        Me.Width0.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Width0.Appearance.ForeColor = System.Drawing.Color.Transparent
        Me.Width0.Appearance.Options.UseFont = True
        Me.Width0.Appearance.Options.UseForeColor = True
        Me.Width0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.Width0.GroupIndex = 5
        Me.Width0.ImageOptions.Image = CType(resources.GetObject("Width0.ImageOptions.Image"), System.Drawing.Image)
        Me.Width0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.Width0.Location = New System.Drawing.Point(45, 223)
        Me.Width0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Width0.Name = "Width0"
        Me.Width0.Size = New System.Drawing.Size(32, 32)
        Me.Width0.TabIndex = 350
        Me.Width0.TabStop = False
        Me.Width0.Tag = "0"
        '
        'cboShowView
        '
        Me.cboShowView.EditValue = ""
        Me.cboShowView.Location = New System.Drawing.Point(140, 15)
        Me.cboShowView.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboShowView.Name = "cboShowView"
        Me.cboShowView.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowView.Properties.Appearance.Options.UseFont = True
        Me.cboShowView.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowView.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowView.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowView.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowView.Size = New System.Drawing.Size(190, 22)
        Me.cboShowView.TabIndex = 349
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(15, 15)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 17)
        Me.Label1.TabIndex = 348
        Me.Label1.Text = "View:"
        '
        'cboShowBodyType
        '
        Me.cboShowBodyType.EditValue = ""
        Me.cboShowBodyType.Location = New System.Drawing.Point(140, 41)
        Me.cboShowBodyType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboShowBodyType.Name = "cboShowBodyType"
        Me.cboShowBodyType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowBodyType.Properties.Appearance.Options.UseFont = True
        Me.cboShowBodyType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowBodyType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowBodyType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowBodyType.Properties.Items.AddRange(New Object() {"Women", "Men", "Children"})
        Me.cboShowBodyType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowBodyType.Size = New System.Drawing.Size(190, 22)
        Me.cboShowBodyType.TabIndex = 347
        '
        'chkLineTypes
        '
        Me.chkLineTypes.Location = New System.Drawing.Point(17, 157)
        Me.chkLineTypes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkLineTypes.Name = "chkLineTypes"
        Me.chkLineTypes.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkLineTypes.Properties.Appearance.Options.UseFont = True
        Me.chkLineTypes.Properties.Caption = "Grade with Line Types"
        Me.chkLineTypes.Size = New System.Drawing.Size(190, 20)
        Me.chkLineTypes.TabIndex = 328
        Me.chkLineTypes.Tag = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(15, 41)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 17)
        Me.Label11.TabIndex = 346
        Me.Label11.Text = "Body Type:"
        '
        'cboShowSeason
        '
        Me.cboShowSeason.Location = New System.Drawing.Point(140, 93)
        Me.cboShowSeason.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboShowSeason.Name = "cboShowSeason"
        Me.cboShowSeason.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowSeason.Properties.Appearance.Options.UseFont = True
        Me.cboShowSeason.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowSeason.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowSeason.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowSeason.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowSeason.Size = New System.Drawing.Size(190, 22)
        Me.cboShowSeason.TabIndex = 342
        '
        '_Label3_3
        '
        Me._Label3_3.AutoSize = True
        Me._Label3_3.BackColor = System.Drawing.Color.Transparent
        Me._Label3_3.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me._Label3_3.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me._Label3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._Label3_3.Location = New System.Drawing.Point(19, 197)
        Me._Label3_3.Name = "_Label3_3"
        Me._Label3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_3.Size = New System.Drawing.Size(89, 17)
        Me._Label3_3.TabIndex = 332
        Me._Label3_3.Text = "Line Width:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(15, 96)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 17)
        Me.Label9.TabIndex = 345
        Me.Label9.Text = "Season:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.Label2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(22, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(300, 2)
        Me.Label2.TabIndex = 326
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(15, 70)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(113, 17)
        Me.Label8.TabIndex = 344
        Me.Label8.Text = "Garment Type:"
        '
        'cboShowGarment
        '
        Me.cboShowGarment.Location = New System.Drawing.Point(140, 67)
        Me.cboShowGarment.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboShowGarment.Name = "cboShowGarment"
        Me.cboShowGarment.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowGarment.Properties.Appearance.Options.UseFont = True
        Me.cboShowGarment.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboShowGarment.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboShowGarment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowGarment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowGarment.Size = New System.Drawing.Size(190, 22)
        Me.cboShowGarment.TabIndex = 343
        '
        'grpGradeRuleTable
        '
        Me.grpGradeRuleTable.Appearance.BackColor = System.Drawing.Color.White
        Me.grpGradeRuleTable.Appearance.Options.UseBackColor = True
        Me.grpGradeRuleTable.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGradeRuleTable.AppearanceCaption.Options.UseFont = True
        Me.grpGradeRuleTable.Controls.Add(Me.XtraScrollableControl4)
        Me.grpGradeRuleTable.Location = New System.Drawing.Point(3, 410)
        Me.grpGradeRuleTable.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpGradeRuleTable.Name = "grpGradeRuleTable"
        Me.grpGradeRuleTable.Size = New System.Drawing.Size(342, 116)
        Me.grpGradeRuleTable.TabIndex = 329
        Me.grpGradeRuleTable.Text = "Grade Rule Table"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Controls.Add(Me.cboRuleTable)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(338, 89)
        Me.XtraScrollableControl4.TabIndex = 0
        '
        'cboRuleTable
        '
        Me.cboRuleTable.Location = New System.Drawing.Point(10, 28)
        Me.cboRuleTable.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboRuleTable.Name = "cboRuleTable"
        Me.cboRuleTable.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cboRuleTable.Properties.Appearance.Options.UseFont = True
        Me.cboRuleTable.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboRuleTable.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboRuleTable.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboRuleTable.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboRuleTable.Size = New System.Drawing.Size(310, 24)
        Me.cboRuleTable.TabIndex = 296
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.85197!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.60526!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.45677!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl6, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.grpGradeRuleTable, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl1, 2, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.04642!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.642526!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.2182!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1216, 737)
        Me.TableLayoutPanel1.TabIndex = 342
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.chkShowAllStyles)
        Me.GroupControl1.Controls.Add(Me.tvStyles)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(366, 14)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupControl1.Name = "GroupControl1"
        Me.TableLayoutPanel1.SetRowSpan(Me.GroupControl1, 3)
        Me.GroupControl1.Size = New System.Drawing.Size(354, 721)
        Me.GroupControl1.TabIndex = 337
        Me.GroupControl1.Text = "Styles"
        '
        'chkShowAllStyles
        '
        Me.chkShowAllStyles.EditValue = True
        Me.chkShowAllStyles.Location = New System.Drawing.Point(213, 2)
        Me.chkShowAllStyles.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkShowAllStyles.Name = "chkShowAllStyles"
        Me.chkShowAllStyles.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowAllStyles.Properties.Appearance.Options.UseFont = True
        Me.chkShowAllStyles.Properties.Caption = "Show Details"
        Me.chkShowAllStyles.Size = New System.Drawing.Size(110, 20)
        Me.chkShowAllStyles.TabIndex = 330
        Me.chkShowAllStyles.TabStop = False
        Me.chkShowAllStyles.Tag = "6"
        '
        'tvStyles
        '
        Me.tvStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvStyles.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvStyles.ImageIndex = 0
        Me.tvStyles.ImageList = Me.imgStyles
        Me.tvStyles.Location = New System.Drawing.Point(2, 25)
        Me.tvStyles.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tvStyles.Name = "tvStyles"
        Me.tvStyles.SelectedImageIndex = 0
        Me.tvStyles.Size = New System.Drawing.Size(350, 694)
        Me.tvStyles.TabIndex = 329
        '
        'imgStyles
        '
        Me.imgStyles.ImageStream = CType(resources.GetObject("imgStyles.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgStyles.TransparentColor = System.Drawing.Color.Transparent
        Me.imgStyles.Images.SetKeyName(0, "B0.png")
        Me.imgStyles.Images.SetKeyName(1, "B1.png")
        Me.imgStyles.Images.SetKeyName(2, "B2.png")
        Me.imgStyles.Images.SetKeyName(3, "B3.png")
        Me.imgStyles.Images.SetKeyName(4, "B4.png")
        Me.imgStyles.Images.SetKeyName(5, "B5.png")
        Me.imgStyles.Images.SetKeyName(6, "B6.png")
        Me.imgStyles.Images.SetKeyName(7, "B7.png")
        Me.imgStyles.Images.SetKeyName(8, "B8.png")
        Me.imgStyles.Images.SetKeyName(9, "B9.png")
        Me.imgStyles.Images.SetKeyName(10, "B10.png")
        Me.imgStyles.Images.SetKeyName(11, "B11.png")
        Me.imgStyles.Images.SetKeyName(12, "SKCheckMark.png")
        Me.imgStyles.Images.SetKeyName(13, "SKMinus.png")
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.GroupControl5)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(726, 410)
        Me.XtraScrollableControl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(487, 325)
        Me.XtraScrollableControl1.TabIndex = 338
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
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNext, Me.btnBack, Me.btnHelp, Me.lblScreen})
        Me.barTools.MaxItemId = 21
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.ImageOptions, Me.lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.ImageOptions, Me.btnBack, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.ImageOptions, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.ImageOptions, Me.btnNext, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Select Style"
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
        Me.BarDockControl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BarDockControl1.Size = New System.Drawing.Size(1216, 49)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 786)
        Me.BarDockControl2.Manager = Me.barTools
        Me.BarDockControl2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BarDockControl2.Size = New System.Drawing.Size(1216, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 49)
        Me.BarDockControl3.Manager = Me.barTools
        Me.BarDockControl3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 737)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1216, 49)
        Me.BarDockControl4.Manager = Me.barTools
        Me.BarDockControl4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 737)
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'frmGradeSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1216, 786)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmGradeSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Styles to Grade"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.chkShowDetails.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.PerformLayout()
        CType(Me.cboShowView.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowBodyType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLineTypes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowSeason.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowGarment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpGradeRuleTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGradeRuleTable.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        CType(Me.cboRuleTable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.chkShowAllStyles.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkShowDetails As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tvPatterns As System.Windows.Forms.TreeView
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents chkLineTypes As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpGradeRuleTable As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cboRuleTable As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents _Label3_3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cboShowView As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboShowBodyType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboShowSeason As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboShowGarment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkShowAllStyles As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tvStyles As System.Windows.Forms.TreeView
    Friend WithEvents imgPatterns As System.Windows.Forms.ImageList
    Friend WithEvents imgStyles As System.Windows.Forms.ImageList
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnBack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents Width4 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents Width3 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents Width2 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents Width1 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents Width0 As DevExpress.XtraEditors.CheckButton
End Class

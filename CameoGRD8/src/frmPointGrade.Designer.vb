Partial Class frmPointGrade
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPointGrade))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl14 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSet = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.optDirection1 = New DevExpress.XtraEditors.CheckEdit()
        Me.btnRotate = New DevExpress.XtraEditors.SimpleButton()
        Me.optDirection0 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.lblSize17 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize18 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize5 = New FocusedTextBox.FocusedTextBox()
        Me.FocusedTextBox3 = New FocusedTextBox.FocusedTextBox()
        Me.FocusedTextBox4 = New FocusedTextBox.FocusedTextBox()
        Me.FocusedTextBox1 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor5 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor17 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor18 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize8 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize19 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize9 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize7 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize15 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize16 = New FocusedTextBox.FocusedTextBox()
        Me.FocusedTextBox6 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize6 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor2 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize3 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor3 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor1 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize4 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor3 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor0 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize2 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor4 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor9 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize1 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor19 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor8 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize0 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor7 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor16 = New FocusedTextBox.FocusedTextBox()
        Me.FocusedTextBox5 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor17 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize10 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor6 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor16 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor7 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor18 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor6 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor5 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor15 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor8 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize14 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor19 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor15 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize11 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor4 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor14 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor9 = New FocusedTextBox.FocusedTextBox()
        Me.FocusedTextBox2 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize13 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor10 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor14 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor2 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor13 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor10 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor11 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor13 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor1 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor12 = New FocusedTextBox.FocusedTextBox()
        Me.txtYCoor11 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor0 = New FocusedTextBox.FocusedTextBox()
        Me.lblSize12 = New FocusedTextBox.FocusedTextBox()
        Me.txtXCoor12 = New FocusedTextBox.FocusedTextBox()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.lblChest = New System.Windows.Forms.Label()
        Me.cboSizes = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnFind = New DevExpress.XtraEditors.SimpleButton()
        Me.cboRules = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.tvPatterns = New System.Windows.Forms.TreeView()
        Me.imgPatterns = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblCmd = New System.Windows.Forms.Label()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.BarStatus = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.sbStyleNum = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.sbBaseSizeName = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.sbTableName = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.sbGradeUnits = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.riTextHeight = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnStart = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAttach = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGrade = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSkip = New DevExpress.XtraBars.BarButtonItem()
        Me.btnClear = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAdd = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUpdate = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLabels = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnZoomWin = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMovePt = New DevExpress.XtraBars.BarButtonItem()
        Me.btnConstPts = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.lblScreen = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuTools = New DevExpress.XtraBars.BarSubItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraScrollableControl14.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optDirection1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optDirection0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.cboSizes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRules.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riTextHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 375.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.XtraTabControl1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.CAD1, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1680, 808)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabControl1.Appearance.Options.UseFont = True
        Me.XtraTabControl1.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabControl1.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(1308, 11)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.TableLayoutPanel1.SetRowSpan(Me.XtraTabControl1, 2)
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(369, 794)
        Me.XtraTabControl1.TabIndex = 151
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.XtraScrollableControl14)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(367, 764)
        Me.XtraTabPage1.Text = "Grade Rules"
        '
        'XtraScrollableControl14
        '
        Me.XtraScrollableControl14.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl14.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl14.Controls.Add(Me.PanelControl3)
        Me.XtraScrollableControl14.Controls.Add(Me.Label1)
        Me.XtraScrollableControl14.Controls.Add(Me.PanelControl1)
        Me.XtraScrollableControl14.Controls.Add(Me.PanelControl2)
        Me.XtraScrollableControl14.Controls.Add(Me.cboRules)
        Me.XtraScrollableControl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl14.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl14.Name = "XtraScrollableControl14"
        Me.XtraScrollableControl14.Size = New System.Drawing.Size(367, 764)
        Me.XtraScrollableControl14.TabIndex = 330
        '
        'PanelControl3
        '
        Me.PanelControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl3.Appearance.Options.UseBackColor = True
        Me.PanelControl3.Controls.Add(Me.XtraScrollableControl4)
        Me.PanelControl3.Location = New System.Drawing.Point(15, 430)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(320, 115)
        Me.PanelControl3.TabIndex = 525
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Controls.Add(Me.Label2)
        Me.XtraScrollableControl4.Controls.Add(Me.btnSet)
        Me.XtraScrollableControl4.Controls.Add(Me.PictureBox9)
        Me.XtraScrollableControl4.Controls.Add(Me.PictureBox10)
        Me.XtraScrollableControl4.Controls.Add(Me.optDirection1)
        Me.XtraScrollableControl4.Controls.Add(Me.btnRotate)
        Me.XtraScrollableControl4.Controls.Add(Me.optDirection0)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(316, 111)
        Me.XtraScrollableControl4.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(12, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(175, 17)
        Me.Label2.TabIndex = 533
        Me.Label2.Text = "Set grade reference line"
        '
        'btnSet
        '
        Me.btnSet.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSet.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.btnSet.Appearance.Options.UseBackColor = True
        Me.btnSet.Appearance.Options.UseFont = True
        Me.btnSet.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSet.AppearanceHovered.Options.UseFont = True
        Me.btnSet.AppearanceHovered.Options.UseForeColor = True
        Me.btnSet.AppearancePressed.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSet.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSet.AppearancePressed.Options.UseFont = True
        Me.btnSet.AppearancePressed.Options.UseForeColor = True
        Me.btnSet.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSet.ImageOptions.Image = CType(resources.GetObject("btnSet.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSet.Location = New System.Drawing.Point(209, 15)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(90, 39)
        Me.btnSet.TabIndex = 532
        Me.btnSet.Text = "Set"
        '
        'PictureBox9
        '
        Me.PictureBox9.BackgroundImage = CType(resources.GetObject("PictureBox9.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox9.Location = New System.Drawing.Point(14, 74)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(26, 25)
        Me.PictureBox9.TabIndex = 531
        Me.PictureBox9.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackgroundImage = CType(resources.GetObject("PictureBox10.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox10.Location = New System.Drawing.Point(14, 37)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(26, 25)
        Me.PictureBox10.TabIndex = 530
        Me.PictureBox10.TabStop = False
        '
        'optDirection1
        '
        Me.optDirection1.Enabled = False
        Me.optDirection1.Location = New System.Drawing.Point(46, 77)
        Me.optDirection1.Name = "optDirection1"
        Me.optDirection1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optDirection1.Properties.Appearance.Options.UseFont = True
        Me.optDirection1.Properties.Caption = "Clockwise"
        Me.optDirection1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDirection1.Properties.RadioGroupIndex = 1
        Me.optDirection1.Size = New System.Drawing.Size(108, 20)
        Me.optDirection1.TabIndex = 529
        Me.optDirection1.TabStop = False
        Me.optDirection1.Tag = "1"
        '
        'btnRotate
        '
        Me.btnRotate.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnRotate.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.btnRotate.Appearance.Options.UseBackColor = True
        Me.btnRotate.Appearance.Options.UseFont = True
        Me.btnRotate.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRotate.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRotate.AppearanceHovered.Options.UseFont = True
        Me.btnRotate.AppearanceHovered.Options.UseForeColor = True
        Me.btnRotate.AppearancePressed.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRotate.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRotate.AppearancePressed.Options.UseFont = True
        Me.btnRotate.AppearancePressed.Options.UseForeColor = True
        Me.btnRotate.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnRotate.Enabled = False
        Me.btnRotate.ImageOptions.Image = CType(resources.GetObject("btnRotate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRotate.Location = New System.Drawing.Point(209, 63)
        Me.btnRotate.Name = "btnRotate"
        Me.btnRotate.Size = New System.Drawing.Size(97, 36)
        Me.btnRotate.TabIndex = 526
        Me.btnRotate.Text = "Rotate"
        '
        'optDirection0
        '
        Me.optDirection0.Enabled = False
        Me.optDirection0.Location = New System.Drawing.Point(46, 41)
        Me.optDirection0.Name = "optDirection0"
        Me.optDirection0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optDirection0.Properties.Appearance.Options.UseFont = True
        Me.optDirection0.Properties.Caption = "Counterclockwise"
        Me.optDirection0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optDirection0.Properties.RadioGroupIndex = 1
        Me.optDirection0.Size = New System.Drawing.Size(144, 20)
        Me.optDirection0.TabIndex = 528
        Me.optDirection0.TabStop = False
        Me.optDirection0.Tag = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(14, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 17)
        Me.Label1.TabIndex = 530
        Me.Label1.Text = "Select Rule:"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.XtraScrollableControl2)
        Me.PanelControl1.Location = New System.Drawing.Point(15, 60)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(320, 287)
        Me.PanelControl1.TabIndex = 523
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize17)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize18)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize5)
        Me.XtraScrollableControl2.Controls.Add(Me.FocusedTextBox3)
        Me.XtraScrollableControl2.Controls.Add(Me.FocusedTextBox4)
        Me.XtraScrollableControl2.Controls.Add(Me.FocusedTextBox1)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor5)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor17)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor18)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize8)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize19)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize9)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize7)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize15)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize16)
        Me.XtraScrollableControl2.Controls.Add(Me.FocusedTextBox6)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize6)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor2)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize3)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor3)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor1)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize4)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor3)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor0)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize2)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor4)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor9)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize1)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor19)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor8)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize0)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor7)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor16)
        Me.XtraScrollableControl2.Controls.Add(Me.FocusedTextBox5)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor17)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize10)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor6)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor16)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor7)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor18)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor6)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor5)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor15)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor8)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize14)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor19)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor15)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize11)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor4)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor14)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor9)
        Me.XtraScrollableControl2.Controls.Add(Me.FocusedTextBox2)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize13)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor10)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor14)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor2)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor13)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor10)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor11)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor13)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor1)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor12)
        Me.XtraScrollableControl2.Controls.Add(Me.txtYCoor11)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor0)
        Me.XtraScrollableControl2.Controls.Add(Me.lblSize12)
        Me.XtraScrollableControl2.Controls.Add(Me.txtXCoor12)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(316, 283)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'lblSize17
        '
        Me.lblSize17.BackColor = System.Drawing.Color.Snow
        Me.lblSize17.CharacterOnly = False
        Me.lblSize17.Enabled = False
        Me.lblSize17.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize17.EnterKey = False
        Me.lblSize17.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize17.Location = New System.Drawing.Point(171, 202)
        Me.lblSize17.Mandatory = False
        Me.lblSize17.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize17.Name = "lblSize17"
        Me.lblSize17.NumericOnly = False
        Me.lblSize17.ReadOnly = True
        Me.lblSize17.ReplaceApostrophe = False
        Me.lblSize17.ReplaceChar = True
        Me.lblSize17.ReplacePeriod = False
        Me.lblSize17.SelectAllText = False
        Me.lblSize17.Size = New System.Drawing.Size(40, 24)
        Me.lblSize17.TabIndex = 465
        Me.lblSize17.Tag = "0"
        Me.lblSize17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize18
        '
        Me.lblSize18.BackColor = System.Drawing.Color.Snow
        Me.lblSize18.CharacterOnly = False
        Me.lblSize18.Enabled = False
        Me.lblSize18.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize18.EnterKey = False
        Me.lblSize18.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize18.Location = New System.Drawing.Point(171, 226)
        Me.lblSize18.Mandatory = False
        Me.lblSize18.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize18.Name = "lblSize18"
        Me.lblSize18.NumericOnly = False
        Me.lblSize18.ReadOnly = True
        Me.lblSize18.ReplaceApostrophe = False
        Me.lblSize18.ReplaceChar = True
        Me.lblSize18.ReplacePeriod = False
        Me.lblSize18.SelectAllText = False
        Me.lblSize18.Size = New System.Drawing.Size(40, 24)
        Me.lblSize18.TabIndex = 460
        Me.lblSize18.Tag = "0"
        Me.lblSize18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize5
        '
        Me.lblSize5.BackColor = System.Drawing.Color.Snow
        Me.lblSize5.CharacterOnly = False
        Me.lblSize5.Enabled = False
        Me.lblSize5.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize5.EnterKey = False
        Me.lblSize5.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize5.Location = New System.Drawing.Point(28, 154)
        Me.lblSize5.Mandatory = False
        Me.lblSize5.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize5.Name = "lblSize5"
        Me.lblSize5.NumericOnly = False
        Me.lblSize5.ReadOnly = True
        Me.lblSize5.ReplaceApostrophe = False
        Me.lblSize5.ReplaceChar = True
        Me.lblSize5.ReplacePeriod = False
        Me.lblSize5.SelectAllText = False
        Me.lblSize5.Size = New System.Drawing.Size(40, 24)
        Me.lblSize5.TabIndex = 467
        Me.lblSize5.Tag = "0"
        Me.lblSize5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FocusedTextBox3
        '
        Me.FocusedTextBox3.BackColor = System.Drawing.Color.Snow
        Me.FocusedTextBox3.CharacterOnly = False
        Me.FocusedTextBox3.Enabled = False
        Me.FocusedTextBox3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.FocusedTextBox3.EnterKey = False
        Me.FocusedTextBox3.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.FocusedTextBox3.Location = New System.Drawing.Point(171, 10)
        Me.FocusedTextBox3.Mandatory = False
        Me.FocusedTextBox3.MandatoryColor = System.Drawing.Color.Empty
        Me.FocusedTextBox3.Name = "FocusedTextBox3"
        Me.FocusedTextBox3.NumericOnly = False
        Me.FocusedTextBox3.ReadOnly = True
        Me.FocusedTextBox3.ReplaceApostrophe = False
        Me.FocusedTextBox3.ReplaceChar = True
        Me.FocusedTextBox3.ReplacePeriod = False
        Me.FocusedTextBox3.SelectAllText = False
        Me.FocusedTextBox3.Size = New System.Drawing.Size(40, 24)
        Me.FocusedTextBox3.TabIndex = 471
        Me.FocusedTextBox3.Tag = "0"
        Me.FocusedTextBox3.Text = "Sizes"
        Me.FocusedTextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FocusedTextBox4
        '
        Me.FocusedTextBox4.BackColor = System.Drawing.Color.Snow
        Me.FocusedTextBox4.CharacterOnly = False
        Me.FocusedTextBox4.Enabled = False
        Me.FocusedTextBox4.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.FocusedTextBox4.EnterKey = False
        Me.FocusedTextBox4.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.FocusedTextBox4.Location = New System.Drawing.Point(112, 10)
        Me.FocusedTextBox4.Mandatory = False
        Me.FocusedTextBox4.MandatoryColor = System.Drawing.Color.Empty
        Me.FocusedTextBox4.Name = "FocusedTextBox4"
        Me.FocusedTextBox4.NumericOnly = False
        Me.FocusedTextBox4.ReadOnly = True
        Me.FocusedTextBox4.ReplaceApostrophe = False
        Me.FocusedTextBox4.ReplaceChar = True
        Me.FocusedTextBox4.ReplacePeriod = False
        Me.FocusedTextBox4.SelectAllText = False
        Me.FocusedTextBox4.Size = New System.Drawing.Size(40, 24)
        Me.FocusedTextBox4.TabIndex = 469
        Me.FocusedTextBox4.Tag = "0"
        Me.FocusedTextBox4.Text = "Y"
        Me.FocusedTextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FocusedTextBox1
        '
        Me.FocusedTextBox1.BackColor = System.Drawing.Color.Snow
        Me.FocusedTextBox1.CharacterOnly = False
        Me.FocusedTextBox1.Enabled = False
        Me.FocusedTextBox1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.FocusedTextBox1.EnterKey = False
        Me.FocusedTextBox1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.FocusedTextBox1.Location = New System.Drawing.Point(254, 10)
        Me.FocusedTextBox1.Mandatory = False
        Me.FocusedTextBox1.MandatoryColor = System.Drawing.Color.Empty
        Me.FocusedTextBox1.Name = "FocusedTextBox1"
        Me.FocusedTextBox1.NumericOnly = False
        Me.FocusedTextBox1.ReadOnly = True
        Me.FocusedTextBox1.ReplaceApostrophe = False
        Me.FocusedTextBox1.ReplaceChar = True
        Me.FocusedTextBox1.ReplacePeriod = False
        Me.FocusedTextBox1.SelectAllText = False
        Me.FocusedTextBox1.Size = New System.Drawing.Size(40, 24)
        Me.FocusedTextBox1.TabIndex = 472
        Me.FocusedTextBox1.Tag = "0"
        Me.FocusedTextBox1.Text = "Y"
        Me.FocusedTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor5
        '
        Me.txtYCoor5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor5.CharacterOnly = False
        Me.txtYCoor5.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor5.EnterKey = True
        Me.txtYCoor5.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor5.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor5.Location = New System.Drawing.Point(112, 154)
        Me.txtYCoor5.Mandatory = False
        Me.txtYCoor5.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor5.Name = "txtYCoor5"
        Me.txtYCoor5.NumericOnly = True
        Me.txtYCoor5.ReplaceApostrophe = False
        Me.txtYCoor5.ReplaceChar = False
        Me.txtYCoor5.ReplacePeriod = False
        Me.txtYCoor5.SelectAllText = False
        Me.txtYCoor5.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor5.TabIndex = 495
        Me.txtYCoor5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor17
        '
        Me.txtXCoor17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor17.CharacterOnly = False
        Me.txtXCoor17.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor17.EnterKey = True
        Me.txtXCoor17.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor17.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor17.Location = New System.Drawing.Point(212, 202)
        Me.txtXCoor17.Mandatory = False
        Me.txtXCoor17.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor17.Name = "txtXCoor17"
        Me.txtXCoor17.NumericOnly = True
        Me.txtXCoor17.ReplaceApostrophe = False
        Me.txtXCoor17.ReplaceChar = False
        Me.txtXCoor17.ReplacePeriod = False
        Me.txtXCoor17.SelectAllText = False
        Me.txtXCoor17.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor17.TabIndex = 513
        Me.txtXCoor17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor18
        '
        Me.txtXCoor18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor18.CharacterOnly = False
        Me.txtXCoor18.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor18.EnterKey = True
        Me.txtXCoor18.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor18.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor18.Location = New System.Drawing.Point(212, 226)
        Me.txtXCoor18.Mandatory = False
        Me.txtXCoor18.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor18.Name = "txtXCoor18"
        Me.txtXCoor18.NumericOnly = True
        Me.txtXCoor18.ReplaceApostrophe = False
        Me.txtXCoor18.ReplaceChar = False
        Me.txtXCoor18.ReplacePeriod = False
        Me.txtXCoor18.SelectAllText = False
        Me.txtXCoor18.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor18.TabIndex = 518
        Me.txtXCoor18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize8
        '
        Me.lblSize8.BackColor = System.Drawing.Color.Snow
        Me.lblSize8.CharacterOnly = False
        Me.lblSize8.Enabled = False
        Me.lblSize8.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize8.EnterKey = False
        Me.lblSize8.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize8.Location = New System.Drawing.Point(28, 226)
        Me.lblSize8.Mandatory = False
        Me.lblSize8.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize8.Name = "lblSize8"
        Me.lblSize8.NumericOnly = False
        Me.lblSize8.ReadOnly = True
        Me.lblSize8.ReplaceApostrophe = False
        Me.lblSize8.ReplaceChar = True
        Me.lblSize8.ReplacePeriod = False
        Me.lblSize8.SelectAllText = False
        Me.lblSize8.Size = New System.Drawing.Size(40, 24)
        Me.lblSize8.TabIndex = 463
        Me.lblSize8.Tag = "0"
        Me.lblSize8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize19
        '
        Me.lblSize19.BackColor = System.Drawing.Color.Snow
        Me.lblSize19.CharacterOnly = False
        Me.lblSize19.Enabled = False
        Me.lblSize19.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize19.EnterKey = False
        Me.lblSize19.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize19.Location = New System.Drawing.Point(171, 250)
        Me.lblSize19.Mandatory = False
        Me.lblSize19.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize19.Name = "lblSize19"
        Me.lblSize19.NumericOnly = False
        Me.lblSize19.ReadOnly = True
        Me.lblSize19.ReplaceApostrophe = False
        Me.lblSize19.ReplaceChar = True
        Me.lblSize19.ReplacePeriod = False
        Me.lblSize19.SelectAllText = False
        Me.lblSize19.Size = New System.Drawing.Size(40, 24)
        Me.lblSize19.TabIndex = 478
        Me.lblSize19.Tag = "0"
        Me.lblSize19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize9
        '
        Me.lblSize9.BackColor = System.Drawing.Color.Snow
        Me.lblSize9.CharacterOnly = False
        Me.lblSize9.Enabled = False
        Me.lblSize9.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize9.EnterKey = False
        Me.lblSize9.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize9.Location = New System.Drawing.Point(28, 250)
        Me.lblSize9.Mandatory = False
        Me.lblSize9.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize9.Name = "lblSize9"
        Me.lblSize9.NumericOnly = False
        Me.lblSize9.ReadOnly = True
        Me.lblSize9.ReplaceApostrophe = False
        Me.lblSize9.ReplaceChar = True
        Me.lblSize9.ReplacePeriod = False
        Me.lblSize9.SelectAllText = False
        Me.lblSize9.Size = New System.Drawing.Size(40, 24)
        Me.lblSize9.TabIndex = 462
        Me.lblSize9.Tag = "0"
        Me.lblSize9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize7
        '
        Me.lblSize7.BackColor = System.Drawing.Color.Snow
        Me.lblSize7.CharacterOnly = False
        Me.lblSize7.Enabled = False
        Me.lblSize7.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize7.EnterKey = False
        Me.lblSize7.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize7.Location = New System.Drawing.Point(28, 202)
        Me.lblSize7.Mandatory = False
        Me.lblSize7.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize7.Name = "lblSize7"
        Me.lblSize7.NumericOnly = False
        Me.lblSize7.ReadOnly = True
        Me.lblSize7.ReplaceApostrophe = False
        Me.lblSize7.ReplaceChar = True
        Me.lblSize7.ReplacePeriod = False
        Me.lblSize7.SelectAllText = False
        Me.lblSize7.Size = New System.Drawing.Size(40, 24)
        Me.lblSize7.TabIndex = 461
        Me.lblSize7.Tag = "0"
        Me.lblSize7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize15
        '
        Me.lblSize15.BackColor = System.Drawing.Color.Snow
        Me.lblSize15.CharacterOnly = False
        Me.lblSize15.Enabled = False
        Me.lblSize15.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize15.EnterKey = False
        Me.lblSize15.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize15.Location = New System.Drawing.Point(171, 154)
        Me.lblSize15.Mandatory = False
        Me.lblSize15.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize15.Name = "lblSize15"
        Me.lblSize15.NumericOnly = False
        Me.lblSize15.ReadOnly = True
        Me.lblSize15.ReplaceApostrophe = False
        Me.lblSize15.ReplaceChar = True
        Me.lblSize15.ReplacePeriod = False
        Me.lblSize15.SelectAllText = False
        Me.lblSize15.Size = New System.Drawing.Size(40, 24)
        Me.lblSize15.TabIndex = 456
        Me.lblSize15.Tag = "0"
        Me.lblSize15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize16
        '
        Me.lblSize16.BackColor = System.Drawing.Color.Snow
        Me.lblSize16.CharacterOnly = False
        Me.lblSize16.Enabled = False
        Me.lblSize16.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize16.EnterKey = False
        Me.lblSize16.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize16.Location = New System.Drawing.Point(171, 178)
        Me.lblSize16.Mandatory = False
        Me.lblSize16.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize16.Name = "lblSize16"
        Me.lblSize16.NumericOnly = False
        Me.lblSize16.ReadOnly = True
        Me.lblSize16.ReplaceApostrophe = False
        Me.lblSize16.ReplaceChar = True
        Me.lblSize16.ReplacePeriod = False
        Me.lblSize16.SelectAllText = False
        Me.lblSize16.Size = New System.Drawing.Size(40, 24)
        Me.lblSize16.TabIndex = 452
        Me.lblSize16.Tag = "0"
        Me.lblSize16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FocusedTextBox6
        '
        Me.FocusedTextBox6.BackColor = System.Drawing.Color.Snow
        Me.FocusedTextBox6.CharacterOnly = False
        Me.FocusedTextBox6.Enabled = False
        Me.FocusedTextBox6.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.FocusedTextBox6.EnterKey = False
        Me.FocusedTextBox6.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.FocusedTextBox6.Location = New System.Drawing.Point(28, 10)
        Me.FocusedTextBox6.Mandatory = False
        Me.FocusedTextBox6.MandatoryColor = System.Drawing.Color.Empty
        Me.FocusedTextBox6.Name = "FocusedTextBox6"
        Me.FocusedTextBox6.NumericOnly = False
        Me.FocusedTextBox6.ReadOnly = True
        Me.FocusedTextBox6.ReplaceApostrophe = False
        Me.FocusedTextBox6.ReplaceChar = True
        Me.FocusedTextBox6.ReplacePeriod = False
        Me.FocusedTextBox6.SelectAllText = False
        Me.FocusedTextBox6.Size = New System.Drawing.Size(40, 24)
        Me.FocusedTextBox6.TabIndex = 470
        Me.FocusedTextBox6.Tag = "0"
        Me.FocusedTextBox6.Text = "Sizes"
        Me.FocusedTextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize6
        '
        Me.lblSize6.BackColor = System.Drawing.Color.Snow
        Me.lblSize6.CharacterOnly = False
        Me.lblSize6.Enabled = False
        Me.lblSize6.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize6.EnterKey = False
        Me.lblSize6.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize6.Location = New System.Drawing.Point(28, 178)
        Me.lblSize6.Mandatory = False
        Me.lblSize6.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize6.Name = "lblSize6"
        Me.lblSize6.NumericOnly = False
        Me.lblSize6.ReadOnly = True
        Me.lblSize6.ReplaceApostrophe = False
        Me.lblSize6.ReplaceChar = True
        Me.lblSize6.ReplacePeriod = False
        Me.lblSize6.SelectAllText = False
        Me.lblSize6.Size = New System.Drawing.Size(40, 24)
        Me.lblSize6.TabIndex = 466
        Me.lblSize6.Tag = "0"
        Me.lblSize6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor2
        '
        Me.txtYCoor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor2.CharacterOnly = False
        Me.txtYCoor2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor2.EnterKey = True
        Me.txtYCoor2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor2.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor2.Location = New System.Drawing.Point(112, 82)
        Me.txtYCoor2.Mandatory = False
        Me.txtYCoor2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor2.Name = "txtYCoor2"
        Me.txtYCoor2.NumericOnly = True
        Me.txtYCoor2.ReplaceApostrophe = False
        Me.txtYCoor2.ReplaceChar = False
        Me.txtYCoor2.ReplacePeriod = False
        Me.txtYCoor2.SelectAllText = False
        Me.txtYCoor2.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor2.TabIndex = 496
        Me.txtYCoor2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize3
        '
        Me.lblSize3.BackColor = System.Drawing.Color.Snow
        Me.lblSize3.CharacterOnly = False
        Me.lblSize3.Enabled = False
        Me.lblSize3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize3.EnterKey = False
        Me.lblSize3.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize3.Location = New System.Drawing.Point(28, 106)
        Me.lblSize3.Mandatory = False
        Me.lblSize3.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize3.Name = "lblSize3"
        Me.lblSize3.NumericOnly = False
        Me.lblSize3.ReadOnly = True
        Me.lblSize3.ReplaceApostrophe = False
        Me.lblSize3.ReplaceChar = True
        Me.lblSize3.ReplacePeriod = False
        Me.lblSize3.SelectAllText = False
        Me.lblSize3.Size = New System.Drawing.Size(40, 24)
        Me.lblSize3.TabIndex = 451
        Me.lblSize3.Tag = "0"
        Me.lblSize3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor3
        '
        Me.txtYCoor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor3.CharacterOnly = False
        Me.txtYCoor3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor3.EnterKey = True
        Me.txtYCoor3.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor3.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor3.Location = New System.Drawing.Point(112, 106)
        Me.txtYCoor3.Mandatory = False
        Me.txtYCoor3.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor3.Name = "txtYCoor3"
        Me.txtYCoor3.NumericOnly = True
        Me.txtYCoor3.ReplaceApostrophe = False
        Me.txtYCoor3.ReplaceChar = False
        Me.txtYCoor3.ReplacePeriod = False
        Me.txtYCoor3.SelectAllText = False
        Me.txtYCoor3.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor3.TabIndex = 491
        Me.txtYCoor3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor1
        '
        Me.txtYCoor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor1.CharacterOnly = False
        Me.txtYCoor1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor1.EnterKey = True
        Me.txtYCoor1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor1.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor1.Location = New System.Drawing.Point(112, 58)
        Me.txtYCoor1.Mandatory = False
        Me.txtYCoor1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor1.Name = "txtYCoor1"
        Me.txtYCoor1.NumericOnly = True
        Me.txtYCoor1.ReplaceApostrophe = False
        Me.txtYCoor1.ReplaceChar = False
        Me.txtYCoor1.ReplacePeriod = False
        Me.txtYCoor1.SelectAllText = False
        Me.txtYCoor1.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor1.TabIndex = 489
        Me.txtYCoor1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize4
        '
        Me.lblSize4.BackColor = System.Drawing.Color.Snow
        Me.lblSize4.CharacterOnly = False
        Me.lblSize4.Enabled = False
        Me.lblSize4.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize4.EnterKey = False
        Me.lblSize4.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize4.Location = New System.Drawing.Point(28, 130)
        Me.lblSize4.Mandatory = False
        Me.lblSize4.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize4.Name = "lblSize4"
        Me.lblSize4.NumericOnly = False
        Me.lblSize4.ReadOnly = True
        Me.lblSize4.ReplaceApostrophe = False
        Me.lblSize4.ReplaceChar = True
        Me.lblSize4.ReplacePeriod = False
        Me.lblSize4.SelectAllText = False
        Me.lblSize4.Size = New System.Drawing.Size(40, 24)
        Me.lblSize4.TabIndex = 458
        Me.lblSize4.Tag = "0"
        Me.lblSize4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor3
        '
        Me.txtXCoor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor3.CharacterOnly = False
        Me.txtXCoor3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor3.EnterKey = True
        Me.txtXCoor3.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor3.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor3.Location = New System.Drawing.Point(70, 106)
        Me.txtXCoor3.Mandatory = False
        Me.txtXCoor3.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor3.Name = "txtXCoor3"
        Me.txtXCoor3.NumericOnly = True
        Me.txtXCoor3.ReplaceApostrophe = False
        Me.txtXCoor3.ReplaceChar = False
        Me.txtXCoor3.ReplacePeriod = False
        Me.txtXCoor3.SelectAllText = False
        Me.txtXCoor3.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor3.TabIndex = 490
        Me.txtXCoor3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor0
        '
        Me.txtYCoor0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor0.CharacterOnly = False
        Me.txtYCoor0.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor0.EnterKey = True
        Me.txtYCoor0.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor0.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor0.Location = New System.Drawing.Point(112, 34)
        Me.txtYCoor0.Mandatory = False
        Me.txtYCoor0.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor0.Name = "txtYCoor0"
        Me.txtYCoor0.NumericOnly = True
        Me.txtYCoor0.ReplaceApostrophe = False
        Me.txtYCoor0.ReplaceChar = False
        Me.txtYCoor0.ReplacePeriod = False
        Me.txtYCoor0.SelectAllText = False
        Me.txtYCoor0.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor0.TabIndex = 499
        Me.txtYCoor0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize2
        '
        Me.lblSize2.BackColor = System.Drawing.Color.Snow
        Me.lblSize2.CharacterOnly = False
        Me.lblSize2.Enabled = False
        Me.lblSize2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize2.EnterKey = False
        Me.lblSize2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize2.Location = New System.Drawing.Point(28, 82)
        Me.lblSize2.Mandatory = False
        Me.lblSize2.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize2.Name = "lblSize2"
        Me.lblSize2.NumericOnly = False
        Me.lblSize2.ReadOnly = True
        Me.lblSize2.ReplaceApostrophe = False
        Me.lblSize2.ReplaceChar = True
        Me.lblSize2.ReplacePeriod = False
        Me.lblSize2.SelectAllText = False
        Me.lblSize2.Size = New System.Drawing.Size(40, 24)
        Me.lblSize2.TabIndex = 449
        Me.lblSize2.Tag = "0"
        Me.lblSize2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor4
        '
        Me.txtYCoor4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor4.CharacterOnly = False
        Me.txtYCoor4.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor4.EnterKey = True
        Me.txtYCoor4.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor4.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor4.Location = New System.Drawing.Point(112, 130)
        Me.txtYCoor4.Mandatory = False
        Me.txtYCoor4.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor4.Name = "txtYCoor4"
        Me.txtYCoor4.NumericOnly = True
        Me.txtYCoor4.ReplaceApostrophe = False
        Me.txtYCoor4.ReplaceChar = False
        Me.txtYCoor4.ReplacePeriod = False
        Me.txtYCoor4.SelectAllText = False
        Me.txtYCoor4.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor4.TabIndex = 492
        Me.txtYCoor4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor9
        '
        Me.txtXCoor9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor9.CharacterOnly = False
        Me.txtXCoor9.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor9.EnterKey = True
        Me.txtXCoor9.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor9.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor9.Location = New System.Drawing.Point(70, 250)
        Me.txtXCoor9.Mandatory = False
        Me.txtXCoor9.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor9.Name = "txtXCoor9"
        Me.txtXCoor9.NumericOnly = True
        Me.txtXCoor9.ReplaceApostrophe = False
        Me.txtXCoor9.ReplaceChar = False
        Me.txtXCoor9.ReplacePeriod = False
        Me.txtXCoor9.SelectAllText = False
        Me.txtXCoor9.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor9.TabIndex = 483
        Me.txtXCoor9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize1
        '
        Me.lblSize1.BackColor = System.Drawing.Color.Snow
        Me.lblSize1.CharacterOnly = False
        Me.lblSize1.Enabled = False
        Me.lblSize1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize1.EnterKey = False
        Me.lblSize1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize1.Location = New System.Drawing.Point(28, 58)
        Me.lblSize1.Mandatory = False
        Me.lblSize1.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize1.Name = "lblSize1"
        Me.lblSize1.NumericOnly = False
        Me.lblSize1.ReadOnly = True
        Me.lblSize1.ReplaceApostrophe = False
        Me.lblSize1.ReplaceChar = True
        Me.lblSize1.ReplacePeriod = False
        Me.lblSize1.SelectAllText = False
        Me.lblSize1.Size = New System.Drawing.Size(40, 24)
        Me.lblSize1.TabIndex = 453
        Me.lblSize1.Tag = "0"
        Me.lblSize1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor19
        '
        Me.txtXCoor19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor19.CharacterOnly = False
        Me.txtXCoor19.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor19.EnterKey = True
        Me.txtXCoor19.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor19.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor19.Location = New System.Drawing.Point(212, 250)
        Me.txtXCoor19.Mandatory = False
        Me.txtXCoor19.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor19.Name = "txtXCoor19"
        Me.txtXCoor19.NumericOnly = True
        Me.txtXCoor19.ReplaceApostrophe = False
        Me.txtXCoor19.ReplaceChar = False
        Me.txtXCoor19.ReplacePeriod = False
        Me.txtXCoor19.SelectAllText = False
        Me.txtXCoor19.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor19.TabIndex = 517
        Me.txtXCoor19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor8
        '
        Me.txtXCoor8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor8.CharacterOnly = False
        Me.txtXCoor8.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor8.EnterKey = True
        Me.txtXCoor8.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor8.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor8.Location = New System.Drawing.Point(70, 226)
        Me.txtXCoor8.Mandatory = False
        Me.txtXCoor8.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor8.Name = "txtXCoor8"
        Me.txtXCoor8.NumericOnly = True
        Me.txtXCoor8.ReplaceApostrophe = False
        Me.txtXCoor8.ReplaceChar = False
        Me.txtXCoor8.ReplacePeriod = False
        Me.txtXCoor8.SelectAllText = False
        Me.txtXCoor8.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor8.TabIndex = 484
        Me.txtXCoor8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize0
        '
        Me.lblSize0.BackColor = System.Drawing.Color.Snow
        Me.lblSize0.CharacterOnly = False
        Me.lblSize0.Enabled = False
        Me.lblSize0.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize0.EnterKey = False
        Me.lblSize0.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize0.Location = New System.Drawing.Point(28, 34)
        Me.lblSize0.Mandatory = False
        Me.lblSize0.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize0.Name = "lblSize0"
        Me.lblSize0.NumericOnly = False
        Me.lblSize0.ReadOnly = True
        Me.lblSize0.ReplaceApostrophe = False
        Me.lblSize0.ReplaceChar = True
        Me.lblSize0.ReplacePeriod = False
        Me.lblSize0.SelectAllText = False
        Me.lblSize0.Size = New System.Drawing.Size(40, 24)
        Me.lblSize0.TabIndex = 457
        Me.lblSize0.Tag = "0"
        Me.lblSize0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor7
        '
        Me.txtXCoor7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor7.CharacterOnly = False
        Me.txtXCoor7.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor7.EnterKey = True
        Me.txtXCoor7.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor7.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor7.Location = New System.Drawing.Point(70, 202)
        Me.txtXCoor7.Mandatory = False
        Me.txtXCoor7.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor7.Name = "txtXCoor7"
        Me.txtXCoor7.NumericOnly = True
        Me.txtXCoor7.ReplaceApostrophe = False
        Me.txtXCoor7.ReplaceChar = False
        Me.txtXCoor7.ReplacePeriod = False
        Me.txtXCoor7.SelectAllText = False
        Me.txtXCoor7.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor7.TabIndex = 481
        Me.txtXCoor7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor16
        '
        Me.txtXCoor16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor16.CharacterOnly = False
        Me.txtXCoor16.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor16.EnterKey = True
        Me.txtXCoor16.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor16.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor16.Location = New System.Drawing.Point(212, 178)
        Me.txtXCoor16.Mandatory = False
        Me.txtXCoor16.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor16.Name = "txtXCoor16"
        Me.txtXCoor16.NumericOnly = True
        Me.txtXCoor16.ReplaceApostrophe = False
        Me.txtXCoor16.ReplaceChar = False
        Me.txtXCoor16.ReplacePeriod = False
        Me.txtXCoor16.SelectAllText = False
        Me.txtXCoor16.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor16.TabIndex = 494
        Me.txtXCoor16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FocusedTextBox5
        '
        Me.FocusedTextBox5.BackColor = System.Drawing.Color.Snow
        Me.FocusedTextBox5.CharacterOnly = False
        Me.FocusedTextBox5.Enabled = False
        Me.FocusedTextBox5.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.FocusedTextBox5.EnterKey = False
        Me.FocusedTextBox5.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.FocusedTextBox5.Location = New System.Drawing.Point(70, 10)
        Me.FocusedTextBox5.Mandatory = False
        Me.FocusedTextBox5.MandatoryColor = System.Drawing.Color.Empty
        Me.FocusedTextBox5.Name = "FocusedTextBox5"
        Me.FocusedTextBox5.NumericOnly = False
        Me.FocusedTextBox5.ReadOnly = True
        Me.FocusedTextBox5.ReplaceApostrophe = False
        Me.FocusedTextBox5.ReplaceChar = True
        Me.FocusedTextBox5.ReplacePeriod = False
        Me.FocusedTextBox5.SelectAllText = False
        Me.FocusedTextBox5.Size = New System.Drawing.Size(40, 24)
        Me.FocusedTextBox5.TabIndex = 468
        Me.FocusedTextBox5.Tag = "0"
        Me.FocusedTextBox5.Text = "X"
        Me.FocusedTextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor17
        '
        Me.txtYCoor17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor17.CharacterOnly = False
        Me.txtYCoor17.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor17.EnterKey = True
        Me.txtYCoor17.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor17.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor17.Location = New System.Drawing.Point(254, 202)
        Me.txtYCoor17.Mandatory = False
        Me.txtYCoor17.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor17.Name = "txtYCoor17"
        Me.txtYCoor17.NumericOnly = True
        Me.txtYCoor17.ReplaceApostrophe = False
        Me.txtYCoor17.ReplaceChar = False
        Me.txtYCoor17.ReplacePeriod = False
        Me.txtYCoor17.SelectAllText = False
        Me.txtYCoor17.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor17.TabIndex = 509
        Me.txtYCoor17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize10
        '
        Me.lblSize10.BackColor = System.Drawing.Color.Snow
        Me.lblSize10.CharacterOnly = False
        Me.lblSize10.Enabled = False
        Me.lblSize10.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize10.EnterKey = False
        Me.lblSize10.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize10.Location = New System.Drawing.Point(171, 34)
        Me.lblSize10.Mandatory = False
        Me.lblSize10.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize10.Name = "lblSize10"
        Me.lblSize10.NumericOnly = False
        Me.lblSize10.ReadOnly = True
        Me.lblSize10.ReplaceApostrophe = False
        Me.lblSize10.ReplaceChar = True
        Me.lblSize10.ReplacePeriod = False
        Me.lblSize10.SelectAllText = False
        Me.lblSize10.Size = New System.Drawing.Size(40, 24)
        Me.lblSize10.TabIndex = 459
        Me.lblSize10.Tag = "0"
        Me.lblSize10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor6
        '
        Me.txtXCoor6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor6.CharacterOnly = False
        Me.txtXCoor6.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor6.EnterKey = True
        Me.txtXCoor6.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor6.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor6.Location = New System.Drawing.Point(70, 178)
        Me.txtXCoor6.Mandatory = False
        Me.txtXCoor6.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor6.Name = "txtXCoor6"
        Me.txtXCoor6.NumericOnly = True
        Me.txtXCoor6.ReplaceApostrophe = False
        Me.txtXCoor6.ReplaceChar = False
        Me.txtXCoor6.ReplacePeriod = False
        Me.txtXCoor6.SelectAllText = False
        Me.txtXCoor6.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor6.TabIndex = 482
        Me.txtXCoor6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor16
        '
        Me.txtYCoor16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor16.CharacterOnly = False
        Me.txtYCoor16.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor16.EnterKey = True
        Me.txtYCoor16.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor16.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor16.Location = New System.Drawing.Point(254, 178)
        Me.txtYCoor16.Mandatory = False
        Me.txtYCoor16.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor16.Name = "txtYCoor16"
        Me.txtYCoor16.NumericOnly = True
        Me.txtYCoor16.ReplaceApostrophe = False
        Me.txtYCoor16.ReplaceChar = False
        Me.txtYCoor16.ReplacePeriod = False
        Me.txtYCoor16.SelectAllText = False
        Me.txtYCoor16.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor16.TabIndex = 501
        Me.txtYCoor16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor7
        '
        Me.txtYCoor7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor7.CharacterOnly = False
        Me.txtYCoor7.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor7.EnterKey = True
        Me.txtYCoor7.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor7.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor7.Location = New System.Drawing.Point(112, 202)
        Me.txtYCoor7.Mandatory = False
        Me.txtYCoor7.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor7.Name = "txtYCoor7"
        Me.txtYCoor7.NumericOnly = True
        Me.txtYCoor7.ReplaceApostrophe = False
        Me.txtYCoor7.ReplaceChar = False
        Me.txtYCoor7.ReplacePeriod = False
        Me.txtYCoor7.SelectAllText = False
        Me.txtYCoor7.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor7.TabIndex = 493
        Me.txtYCoor7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor18
        '
        Me.txtYCoor18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor18.CharacterOnly = False
        Me.txtYCoor18.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor18.EnterKey = True
        Me.txtYCoor18.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor18.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor18.Location = New System.Drawing.Point(254, 226)
        Me.txtYCoor18.Mandatory = False
        Me.txtYCoor18.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor18.Name = "txtYCoor18"
        Me.txtYCoor18.NumericOnly = True
        Me.txtYCoor18.ReplaceApostrophe = False
        Me.txtYCoor18.ReplaceChar = False
        Me.txtYCoor18.ReplacePeriod = False
        Me.txtYCoor18.SelectAllText = False
        Me.txtYCoor18.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor18.TabIndex = 505
        Me.txtYCoor18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor6
        '
        Me.txtYCoor6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor6.CharacterOnly = False
        Me.txtYCoor6.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor6.EnterKey = True
        Me.txtYCoor6.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor6.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor6.Location = New System.Drawing.Point(112, 178)
        Me.txtYCoor6.Mandatory = False
        Me.txtYCoor6.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor6.Name = "txtYCoor6"
        Me.txtYCoor6.NumericOnly = True
        Me.txtYCoor6.ReplaceApostrophe = False
        Me.txtYCoor6.ReplaceChar = False
        Me.txtYCoor6.ReplacePeriod = False
        Me.txtYCoor6.SelectAllText = False
        Me.txtYCoor6.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor6.TabIndex = 514
        Me.txtYCoor6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor5
        '
        Me.txtXCoor5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor5.CharacterOnly = False
        Me.txtXCoor5.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor5.EnterKey = True
        Me.txtXCoor5.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor5.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor5.Location = New System.Drawing.Point(70, 154)
        Me.txtXCoor5.Mandatory = False
        Me.txtXCoor5.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor5.Name = "txtXCoor5"
        Me.txtXCoor5.NumericOnly = True
        Me.txtXCoor5.ReplaceApostrophe = False
        Me.txtXCoor5.ReplaceChar = False
        Me.txtXCoor5.ReplacePeriod = False
        Me.txtXCoor5.SelectAllText = False
        Me.txtXCoor5.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor5.TabIndex = 480
        Me.txtXCoor5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor15
        '
        Me.txtYCoor15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor15.CharacterOnly = False
        Me.txtYCoor15.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor15.EnterKey = True
        Me.txtYCoor15.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor15.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor15.Location = New System.Drawing.Point(254, 154)
        Me.txtYCoor15.Mandatory = False
        Me.txtYCoor15.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor15.Name = "txtYCoor15"
        Me.txtYCoor15.NumericOnly = True
        Me.txtYCoor15.ReplaceApostrophe = False
        Me.txtYCoor15.ReplaceChar = False
        Me.txtYCoor15.ReplacePeriod = False
        Me.txtYCoor15.SelectAllText = False
        Me.txtYCoor15.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor15.TabIndex = 502
        Me.txtYCoor15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor8
        '
        Me.txtYCoor8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor8.CharacterOnly = False
        Me.txtYCoor8.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor8.EnterKey = True
        Me.txtYCoor8.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor8.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor8.Location = New System.Drawing.Point(112, 226)
        Me.txtYCoor8.Mandatory = False
        Me.txtYCoor8.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor8.Name = "txtYCoor8"
        Me.txtYCoor8.NumericOnly = True
        Me.txtYCoor8.ReplaceApostrophe = False
        Me.txtYCoor8.ReplaceChar = False
        Me.txtYCoor8.ReplacePeriod = False
        Me.txtYCoor8.SelectAllText = False
        Me.txtYCoor8.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor8.TabIndex = 498
        Me.txtYCoor8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize14
        '
        Me.lblSize14.BackColor = System.Drawing.Color.Snow
        Me.lblSize14.CharacterOnly = False
        Me.lblSize14.Enabled = False
        Me.lblSize14.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize14.EnterKey = False
        Me.lblSize14.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize14.Location = New System.Drawing.Point(171, 130)
        Me.lblSize14.Mandatory = False
        Me.lblSize14.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize14.Name = "lblSize14"
        Me.lblSize14.NumericOnly = False
        Me.lblSize14.ReadOnly = True
        Me.lblSize14.ReplaceApostrophe = False
        Me.lblSize14.ReplaceChar = True
        Me.lblSize14.ReplacePeriod = False
        Me.lblSize14.SelectAllText = False
        Me.lblSize14.Size = New System.Drawing.Size(40, 24)
        Me.lblSize14.TabIndex = 455
        Me.lblSize14.Tag = "0"
        Me.lblSize14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor19
        '
        Me.txtYCoor19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor19.CharacterOnly = False
        Me.txtYCoor19.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor19.EnterKey = True
        Me.txtYCoor19.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor19.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor19.Location = New System.Drawing.Point(254, 250)
        Me.txtYCoor19.Mandatory = False
        Me.txtYCoor19.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor19.Name = "txtYCoor19"
        Me.txtYCoor19.NumericOnly = True
        Me.txtYCoor19.ReplaceApostrophe = False
        Me.txtYCoor19.ReplaceChar = False
        Me.txtYCoor19.ReplacePeriod = False
        Me.txtYCoor19.SelectAllText = False
        Me.txtYCoor19.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor19.TabIndex = 506
        Me.txtYCoor19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor15
        '
        Me.txtXCoor15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor15.CharacterOnly = False
        Me.txtXCoor15.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor15.EnterKey = True
        Me.txtXCoor15.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor15.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor15.Location = New System.Drawing.Point(212, 154)
        Me.txtXCoor15.Mandatory = False
        Me.txtXCoor15.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor15.Name = "txtXCoor15"
        Me.txtXCoor15.NumericOnly = True
        Me.txtXCoor15.ReplaceApostrophe = False
        Me.txtXCoor15.ReplaceChar = False
        Me.txtXCoor15.ReplacePeriod = False
        Me.txtXCoor15.SelectAllText = False
        Me.txtXCoor15.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor15.TabIndex = 515
        Me.txtXCoor15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize11
        '
        Me.lblSize11.BackColor = System.Drawing.Color.Snow
        Me.lblSize11.CharacterOnly = False
        Me.lblSize11.Enabled = False
        Me.lblSize11.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize11.EnterKey = False
        Me.lblSize11.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize11.Location = New System.Drawing.Point(171, 58)
        Me.lblSize11.Mandatory = False
        Me.lblSize11.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize11.Name = "lblSize11"
        Me.lblSize11.NumericOnly = False
        Me.lblSize11.ReadOnly = True
        Me.lblSize11.ReplaceApostrophe = False
        Me.lblSize11.ReplaceChar = True
        Me.lblSize11.ReplacePeriod = False
        Me.lblSize11.SelectAllText = False
        Me.lblSize11.Size = New System.Drawing.Size(40, 24)
        Me.lblSize11.TabIndex = 464
        Me.lblSize11.Tag = "0"
        Me.lblSize11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor4
        '
        Me.txtXCoor4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor4.CharacterOnly = False
        Me.txtXCoor4.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor4.EnterKey = True
        Me.txtXCoor4.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor4.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor4.Location = New System.Drawing.Point(70, 130)
        Me.txtXCoor4.Mandatory = False
        Me.txtXCoor4.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor4.Name = "txtXCoor4"
        Me.txtXCoor4.NumericOnly = True
        Me.txtXCoor4.ReplaceApostrophe = False
        Me.txtXCoor4.ReplaceChar = False
        Me.txtXCoor4.ReplacePeriod = False
        Me.txtXCoor4.SelectAllText = False
        Me.txtXCoor4.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor4.TabIndex = 487
        Me.txtXCoor4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor14
        '
        Me.txtYCoor14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor14.CharacterOnly = False
        Me.txtYCoor14.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor14.EnterKey = True
        Me.txtYCoor14.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor14.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor14.Location = New System.Drawing.Point(254, 130)
        Me.txtYCoor14.Mandatory = False
        Me.txtYCoor14.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor14.Name = "txtYCoor14"
        Me.txtYCoor14.NumericOnly = True
        Me.txtYCoor14.ReplaceApostrophe = False
        Me.txtYCoor14.ReplaceChar = False
        Me.txtYCoor14.ReplacePeriod = False
        Me.txtYCoor14.SelectAllText = False
        Me.txtYCoor14.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor14.TabIndex = 504
        Me.txtYCoor14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor9
        '
        Me.txtYCoor9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor9.CharacterOnly = False
        Me.txtYCoor9.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor9.EnterKey = True
        Me.txtYCoor9.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor9.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor9.Location = New System.Drawing.Point(112, 250)
        Me.txtYCoor9.Mandatory = False
        Me.txtYCoor9.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor9.Name = "txtYCoor9"
        Me.txtYCoor9.NumericOnly = True
        Me.txtYCoor9.ReplaceApostrophe = False
        Me.txtYCoor9.ReplaceChar = False
        Me.txtYCoor9.ReplacePeriod = False
        Me.txtYCoor9.SelectAllText = False
        Me.txtYCoor9.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor9.TabIndex = 497
        Me.txtYCoor9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FocusedTextBox2
        '
        Me.FocusedTextBox2.BackColor = System.Drawing.Color.Snow
        Me.FocusedTextBox2.CharacterOnly = False
        Me.FocusedTextBox2.Enabled = False
        Me.FocusedTextBox2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.FocusedTextBox2.EnterKey = False
        Me.FocusedTextBox2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.FocusedTextBox2.Location = New System.Drawing.Point(212, 10)
        Me.FocusedTextBox2.Mandatory = False
        Me.FocusedTextBox2.MandatoryColor = System.Drawing.Color.Empty
        Me.FocusedTextBox2.Name = "FocusedTextBox2"
        Me.FocusedTextBox2.NumericOnly = False
        Me.FocusedTextBox2.ReadOnly = True
        Me.FocusedTextBox2.ReplaceApostrophe = False
        Me.FocusedTextBox2.ReplaceChar = True
        Me.FocusedTextBox2.ReplacePeriod = False
        Me.FocusedTextBox2.SelectAllText = False
        Me.FocusedTextBox2.Size = New System.Drawing.Size(40, 24)
        Me.FocusedTextBox2.TabIndex = 473
        Me.FocusedTextBox2.Tag = "0"
        Me.FocusedTextBox2.Text = "X"
        Me.FocusedTextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize13
        '
        Me.lblSize13.BackColor = System.Drawing.Color.Snow
        Me.lblSize13.CharacterOnly = False
        Me.lblSize13.Enabled = False
        Me.lblSize13.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize13.EnterKey = False
        Me.lblSize13.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize13.Location = New System.Drawing.Point(171, 106)
        Me.lblSize13.Mandatory = False
        Me.lblSize13.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize13.Name = "lblSize13"
        Me.lblSize13.NumericOnly = False
        Me.lblSize13.ReadOnly = True
        Me.lblSize13.ReplaceApostrophe = False
        Me.lblSize13.ReplaceChar = True
        Me.lblSize13.ReplacePeriod = False
        Me.lblSize13.SelectAllText = False
        Me.lblSize13.Size = New System.Drawing.Size(40, 24)
        Me.lblSize13.TabIndex = 454
        Me.lblSize13.Tag = "0"
        Me.lblSize13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor10
        '
        Me.txtXCoor10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor10.CharacterOnly = False
        Me.txtXCoor10.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor10.EnterKey = True
        Me.txtXCoor10.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor10.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor10.Location = New System.Drawing.Point(212, 34)
        Me.txtXCoor10.Mandatory = False
        Me.txtXCoor10.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor10.Name = "txtXCoor10"
        Me.txtXCoor10.NumericOnly = True
        Me.txtXCoor10.ReplaceApostrophe = False
        Me.txtXCoor10.ReplaceChar = False
        Me.txtXCoor10.ReplacePeriod = False
        Me.txtXCoor10.SelectAllText = False
        Me.txtXCoor10.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor10.TabIndex = 479
        Me.txtXCoor10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor14
        '
        Me.txtXCoor14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor14.CharacterOnly = False
        Me.txtXCoor14.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor14.EnterKey = True
        Me.txtXCoor14.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor14.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor14.Location = New System.Drawing.Point(212, 130)
        Me.txtXCoor14.Mandatory = False
        Me.txtXCoor14.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor14.Name = "txtXCoor14"
        Me.txtXCoor14.NumericOnly = True
        Me.txtXCoor14.ReplaceApostrophe = False
        Me.txtXCoor14.ReplaceChar = False
        Me.txtXCoor14.ReplacePeriod = False
        Me.txtXCoor14.SelectAllText = False
        Me.txtXCoor14.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor14.TabIndex = 512
        Me.txtXCoor14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor2
        '
        Me.txtXCoor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor2.CharacterOnly = False
        Me.txtXCoor2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor2.EnterKey = True
        Me.txtXCoor2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor2.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor2.Location = New System.Drawing.Point(70, 82)
        Me.txtXCoor2.Mandatory = False
        Me.txtXCoor2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor2.Name = "txtXCoor2"
        Me.txtXCoor2.NumericOnly = True
        Me.txtXCoor2.ReplaceApostrophe = False
        Me.txtXCoor2.ReplaceChar = False
        Me.txtXCoor2.ReplacePeriod = False
        Me.txtXCoor2.SelectAllText = False
        Me.txtXCoor2.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor2.TabIndex = 485
        Me.txtXCoor2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor13
        '
        Me.txtYCoor13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor13.CharacterOnly = False
        Me.txtYCoor13.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor13.EnterKey = True
        Me.txtYCoor13.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor13.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor13.Location = New System.Drawing.Point(254, 106)
        Me.txtYCoor13.Mandatory = False
        Me.txtYCoor13.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor13.Name = "txtYCoor13"
        Me.txtYCoor13.NumericOnly = True
        Me.txtYCoor13.ReplaceApostrophe = False
        Me.txtYCoor13.ReplaceChar = False
        Me.txtYCoor13.ReplacePeriod = False
        Me.txtYCoor13.SelectAllText = False
        Me.txtYCoor13.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor13.TabIndex = 507
        Me.txtYCoor13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor10
        '
        Me.txtYCoor10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor10.CharacterOnly = False
        Me.txtYCoor10.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor10.EnterKey = True
        Me.txtYCoor10.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor10.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor10.Location = New System.Drawing.Point(254, 34)
        Me.txtYCoor10.Mandatory = False
        Me.txtYCoor10.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor10.Name = "txtYCoor10"
        Me.txtYCoor10.NumericOnly = True
        Me.txtYCoor10.ReplaceApostrophe = False
        Me.txtYCoor10.ReplaceChar = False
        Me.txtYCoor10.ReplacePeriod = False
        Me.txtYCoor10.SelectAllText = False
        Me.txtYCoor10.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor10.TabIndex = 503
        Me.txtYCoor10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor11
        '
        Me.txtXCoor11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor11.CharacterOnly = False
        Me.txtXCoor11.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor11.EnterKey = True
        Me.txtXCoor11.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor11.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor11.Location = New System.Drawing.Point(212, 58)
        Me.txtXCoor11.Mandatory = False
        Me.txtXCoor11.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor11.Name = "txtXCoor11"
        Me.txtXCoor11.NumericOnly = True
        Me.txtXCoor11.ReplaceApostrophe = False
        Me.txtXCoor11.ReplaceChar = False
        Me.txtXCoor11.ReplacePeriod = False
        Me.txtXCoor11.SelectAllText = False
        Me.txtXCoor11.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor11.TabIndex = 510
        Me.txtXCoor11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor13
        '
        Me.txtXCoor13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor13.CharacterOnly = False
        Me.txtXCoor13.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor13.EnterKey = True
        Me.txtXCoor13.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor13.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor13.Location = New System.Drawing.Point(212, 106)
        Me.txtXCoor13.Mandatory = False
        Me.txtXCoor13.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor13.Name = "txtXCoor13"
        Me.txtXCoor13.NumericOnly = True
        Me.txtXCoor13.ReplaceApostrophe = False
        Me.txtXCoor13.ReplaceChar = False
        Me.txtXCoor13.ReplacePeriod = False
        Me.txtXCoor13.SelectAllText = False
        Me.txtXCoor13.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor13.TabIndex = 511
        Me.txtXCoor13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor1
        '
        Me.txtXCoor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor1.CharacterOnly = False
        Me.txtXCoor1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor1.EnterKey = True
        Me.txtXCoor1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor1.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor1.Location = New System.Drawing.Point(70, 58)
        Me.txtXCoor1.Mandatory = False
        Me.txtXCoor1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor1.Name = "txtXCoor1"
        Me.txtXCoor1.NumericOnly = True
        Me.txtXCoor1.ReplaceApostrophe = False
        Me.txtXCoor1.ReplaceChar = False
        Me.txtXCoor1.ReplacePeriod = False
        Me.txtXCoor1.SelectAllText = False
        Me.txtXCoor1.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor1.TabIndex = 488
        Me.txtXCoor1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor12
        '
        Me.txtYCoor12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor12.CharacterOnly = False
        Me.txtYCoor12.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor12.EnterKey = True
        Me.txtYCoor12.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor12.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor12.Location = New System.Drawing.Point(254, 82)
        Me.txtYCoor12.Mandatory = False
        Me.txtYCoor12.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor12.Name = "txtYCoor12"
        Me.txtYCoor12.NumericOnly = True
        Me.txtYCoor12.ReplaceApostrophe = False
        Me.txtYCoor12.ReplaceChar = False
        Me.txtYCoor12.ReplacePeriod = False
        Me.txtYCoor12.SelectAllText = False
        Me.txtYCoor12.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor12.TabIndex = 508
        Me.txtYCoor12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYCoor11
        '
        Me.txtYCoor11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYCoor11.CharacterOnly = False
        Me.txtYCoor11.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtYCoor11.EnterKey = True
        Me.txtYCoor11.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtYCoor11.ForeColor = System.Drawing.Color.Black
        Me.txtYCoor11.Location = New System.Drawing.Point(254, 58)
        Me.txtYCoor11.Mandatory = False
        Me.txtYCoor11.MandatoryColor = System.Drawing.Color.Empty
        Me.txtYCoor11.Name = "txtYCoor11"
        Me.txtYCoor11.NumericOnly = True
        Me.txtYCoor11.ReplaceApostrophe = False
        Me.txtYCoor11.ReplaceChar = False
        Me.txtYCoor11.ReplacePeriod = False
        Me.txtYCoor11.SelectAllText = False
        Me.txtYCoor11.Size = New System.Drawing.Size(40, 24)
        Me.txtYCoor11.TabIndex = 500
        Me.txtYCoor11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor0
        '
        Me.txtXCoor0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor0.CharacterOnly = False
        Me.txtXCoor0.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor0.EnterKey = True
        Me.txtXCoor0.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor0.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor0.Location = New System.Drawing.Point(70, 34)
        Me.txtXCoor0.Mandatory = False
        Me.txtXCoor0.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor0.Name = "txtXCoor0"
        Me.txtXCoor0.NumericOnly = True
        Me.txtXCoor0.ReplaceApostrophe = False
        Me.txtXCoor0.ReplaceChar = False
        Me.txtXCoor0.ReplacePeriod = False
        Me.txtXCoor0.SelectAllText = False
        Me.txtXCoor0.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor0.TabIndex = 486
        Me.txtXCoor0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSize12
        '
        Me.lblSize12.BackColor = System.Drawing.Color.Snow
        Me.lblSize12.CharacterOnly = False
        Me.lblSize12.Enabled = False
        Me.lblSize12.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblSize12.EnterKey = False
        Me.lblSize12.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblSize12.Location = New System.Drawing.Point(171, 82)
        Me.lblSize12.Mandatory = False
        Me.lblSize12.MandatoryColor = System.Drawing.Color.Empty
        Me.lblSize12.Name = "lblSize12"
        Me.lblSize12.NumericOnly = False
        Me.lblSize12.ReadOnly = True
        Me.lblSize12.ReplaceApostrophe = False
        Me.lblSize12.ReplaceChar = True
        Me.lblSize12.ReplacePeriod = False
        Me.lblSize12.SelectAllText = False
        Me.lblSize12.Size = New System.Drawing.Size(40, 24)
        Me.lblSize12.TabIndex = 450
        Me.lblSize12.Tag = "0"
        Me.lblSize12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXCoor12
        '
        Me.txtXCoor12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXCoor12.CharacterOnly = False
        Me.txtXCoor12.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtXCoor12.EnterKey = True
        Me.txtXCoor12.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.txtXCoor12.ForeColor = System.Drawing.Color.Black
        Me.txtXCoor12.Location = New System.Drawing.Point(212, 82)
        Me.txtXCoor12.Mandatory = False
        Me.txtXCoor12.MandatoryColor = System.Drawing.Color.Empty
        Me.txtXCoor12.Name = "txtXCoor12"
        Me.txtXCoor12.NumericOnly = True
        Me.txtXCoor12.ReplaceApostrophe = False
        Me.txtXCoor12.ReplaceChar = False
        Me.txtXCoor12.ReplacePeriod = False
        Me.txtXCoor12.SelectAllText = False
        Me.txtXCoor12.Size = New System.Drawing.Size(40, 24)
        Me.txtXCoor12.TabIndex = 516
        Me.txtXCoor12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.Controls.Add(Me.XtraScrollableControl3)
        Me.PanelControl2.Location = New System.Drawing.Point(15, 353)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(320, 70)
        Me.PanelControl2.TabIndex = 524
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Controls.Add(Me.lblChest)
        Me.XtraScrollableControl3.Controls.Add(Me.cboSizes)
        Me.XtraScrollableControl3.Controls.Add(Me.btnFind)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(316, 66)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'lblChest
        '
        Me.lblChest.AutoSize = True
        Me.lblChest.BackColor = System.Drawing.Color.Transparent
        Me.lblChest.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblChest.ForeColor = System.Drawing.Color.Black
        Me.lblChest.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblChest.Location = New System.Drawing.Point(15, 8)
        Me.lblChest.Name = "lblChest"
        Me.lblChest.Size = New System.Drawing.Size(139, 17)
        Me.lblChest.TabIndex = 529
        Me.lblChest.Text = "Select Target Size:"
        '
        'cboSizes
        '
        Me.cboSizes.Location = New System.Drawing.Point(12, 32)
        Me.cboSizes.Name = "cboSizes"
        Me.cboSizes.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboSizes.Properties.Appearance.Options.UseFont = True
        Me.cboSizes.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboSizes.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSizes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSizes.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboSizes.Size = New System.Drawing.Size(194, 22)
        Me.cboSizes.TabIndex = 528
        '
        'btnFind
        '
        Me.btnFind.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFind.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.btnFind.Appearance.Options.UseBackColor = True
        Me.btnFind.Appearance.Options.UseFont = True
        Me.btnFind.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnFind.AppearanceHovered.Options.UseFont = True
        Me.btnFind.AppearanceHovered.Options.UseForeColor = True
        Me.btnFind.AppearancePressed.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnFind.AppearancePressed.Options.UseFont = True
        Me.btnFind.AppearancePressed.Options.UseForeColor = True
        Me.btnFind.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnFind.ImageOptions.Image = CType(resources.GetObject("btnFind.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(223, 24)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(84, 38)
        Me.btnFind.TabIndex = 527
        Me.btnFind.Text = "Find"
        '
        'cboRules
        '
        Me.cboRules.Location = New System.Drawing.Point(126, 23)
        Me.cboRules.Name = "cboRules"
        Me.cboRules.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboRules.Properties.Appearance.Options.UseFont = True
        Me.cboRules.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cboRules.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboRules.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboRules.Properties.DropDownRows = 20
        Me.cboRules.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboRules.Size = New System.Drawing.Size(209, 22)
        Me.cboRules.TabIndex = 342
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.tvPatterns)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(367, 764)
        Me.XtraTabPage2.Text = "Patterns"
        '
        'tvPatterns
        '
        Me.tvPatterns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvPatterns.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvPatterns.ImageIndex = 0
        Me.tvPatterns.ImageList = Me.imgPatterns
        Me.tvPatterns.Location = New System.Drawing.Point(0, 0)
        Me.tvPatterns.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.tvPatterns.Name = "tvPatterns"
        Me.tvPatterns.SelectedImageIndex = 0
        Me.tvPatterns.ShowLines = False
        Me.tvPatterns.Size = New System.Drawing.Size(367, 764)
        Me.tvPatterns.TabIndex = 329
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Snow
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblCmd)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 11)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1299, 29)
        Me.Panel1.TabIndex = 344
        '
        'lblCmd
        '
        Me.lblCmd.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCmd.AutoSize = True
        Me.lblCmd.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblCmd.Location = New System.Drawing.Point(6, 5)
        Me.lblCmd.Name = "lblCmd"
        Me.lblCmd.Size = New System.Drawing.Size(48, 17)
        Me.lblCmd.TabIndex = 6
        Me.lblCmd.Text = "        "
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(4, 47)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(1297, 757)
        Me.CAD1.TabIndex = 338
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.PropertiesDocking.ViewStyle = DevExpress.XtraBars.Docking2010.Views.DockingViewStyle.VS2010
        '
        'BarStatus
        '
        Me.BarStatus.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar3})
        Me.BarStatus.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("StatusBar", New System.Guid("947af1d0-1c85-427f-983e-46990ea1467f"))})
        Me.BarStatus.Controller = Me.BarAndDockingController1
        Me.BarStatus.DockControls.Add(Me.barDockControlTop)
        Me.BarStatus.DockControls.Add(Me.barDockControlBottom)
        Me.BarStatus.DockControls.Add(Me.barDockControlLeft)
        Me.BarStatus.DockControls.Add(Me.barDockControlRight)
        Me.BarStatus.Form = Me
        Me.BarStatus.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.sbStyleNum, Me.sbBaseSizeName, Me.sbTableName, Me.BarStaticItem1, Me.BarStaticItem2, Me.sbGradeUnits, Me.BarStaticItem4})
        Me.BarStatus.MaxItemId = 27
        Me.BarStatus.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riTextHeight})
        Me.BarStatus.StatusBar = Me.Bar3
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.sbStyleNum), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.sbBaseSizeName), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.sbTableName), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.sbGradeUnits)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'sbStyleNum
        '
        Me.sbStyleNum.Caption = "Style Number:"
        Me.sbStyleNum.CategoryGuid = New System.Guid("947af1d0-1c85-427f-983e-46990ea1467f")
        Me.sbStyleNum.Id = 15
        Me.sbStyleNum.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbStyleNum.ItemAppearance.Normal.Options.UseFont = True
        Me.sbStyleNum.Name = "sbStyleNum"
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "        "
        Me.BarStaticItem2.Id = 19
        Me.BarStaticItem2.Name = "BarStaticItem2"
        '
        'sbBaseSizeName
        '
        Me.sbBaseSizeName.Caption = "Base Size:"
        Me.sbBaseSizeName.CategoryGuid = New System.Guid("947af1d0-1c85-427f-983e-46990ea1467f")
        Me.sbBaseSizeName.Id = 16
        Me.sbBaseSizeName.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbBaseSizeName.ItemAppearance.Normal.Options.UseFont = True
        Me.sbBaseSizeName.Name = "sbBaseSizeName"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "        "
        Me.BarStaticItem1.Id = 18
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'sbTableName
        '
        Me.sbTableName.Caption = "Table Name:"
        Me.sbTableName.CategoryGuid = New System.Guid("947af1d0-1c85-427f-983e-46990ea1467f")
        Me.sbTableName.Id = 17
        Me.sbTableName.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbTableName.ItemAppearance.Normal.Options.UseFont = True
        Me.sbTableName.Name = "sbTableName"
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Caption = "          "
        Me.BarStaticItem4.Id = 23
        Me.BarStaticItem4.Name = "BarStaticItem4"
        '
        'sbGradeUnits
        '
        Me.sbGradeUnits.Caption = "Grade Units:"
        Me.sbGradeUnits.CategoryGuid = New System.Guid("947af1d0-1c85-427f-983e-46990ea1467f")
        Me.sbGradeUnits.Id = 22
        Me.sbGradeUnits.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbGradeUnits.ItemAppearance.Normal.Options.UseFont = True
        Me.sbGradeUnits.Name = "sbGradeUnits"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlTop.Manager = Me.BarStatus
        Me.barDockControlTop.Size = New System.Drawing.Size(1680, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 857)
        Me.barDockControlBottom.Manager = Me.BarStatus
        Me.barDockControlBottom.Size = New System.Drawing.Size(1680, 29)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.BarStatus
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 808)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1680, 49)
        Me.barDockControlRight.Manager = Me.BarStatus
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 808)
        '
        'riTextHeight
        '
        Me.riTextHeight.AutoHeight = False
        Me.riTextHeight.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.riTextHeight.Name = "riTextHeight"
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
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnAdd, Me.btnDone, Me.btnStart, Me.btnGrade, Me.btnSave, Me.btnClear, Me.btnAttach, Me.btnSkip, Me.btnHelp, Me.lblScreen, Me.btnUpdate, Me.btnZoomAll, Me.btnZoomWin, Me.btnConstPts, Me.btnMovePt, Me.btnLabels, Me.mnuTools})
        Me.barTools.MaxItemId = 29
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        Me.barTools.ToolTipController = Me.ToolTipController1
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnStart, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnAttach, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnGrade, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnSkip, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnClear, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnAdd, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnUpdate, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnLabels, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomAll, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomWin), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMovePt, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnConstPts), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnSave, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnHelp, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnDone, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnStart
        '
        Me.btnStart.Caption = "Start"
        Me.btnStart.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnStart.Id = 6
        Me.btnStart.ImageOptions.Image = CType(resources.GetObject("btnStart.ImageOptions.Image"), System.Drawing.Image)
        Me.btnStart.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ItemAppearance.Normal.Options.UseFont = True
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Tag = ""
        '
        'btnAttach
        '
        Me.btnAttach.Caption = "Attach"
        Me.btnAttach.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnAttach.Id = 10
        Me.btnAttach.ImageOptions.Image = CType(resources.GetObject("btnAttach.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAttach.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnAttach.ItemAppearance.Normal.Options.UseFont = True
        Me.btnAttach.Name = "btnAttach"
        Me.btnAttach.Tag = ""
        '
        'btnGrade
        '
        Me.btnGrade.Caption = "Grade"
        Me.btnGrade.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnGrade.Id = 7
        Me.btnGrade.ImageOptions.Image = CType(resources.GetObject("btnGrade.ImageOptions.Image"), System.Drawing.Image)
        Me.btnGrade.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrade.ItemAppearance.Normal.Options.UseFont = True
        Me.btnGrade.Name = "btnGrade"
        Me.btnGrade.Tag = ""
        '
        'btnSkip
        '
        Me.btnSkip.Caption = "Skip"
        Me.btnSkip.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSkip.Id = 12
        Me.btnSkip.ImageOptions.Image = CType(resources.GetObject("btnSkip.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSkip.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSkip.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.Tag = ""
        '
        'btnClear
        '
        Me.btnClear.Caption = "Clear"
        Me.btnClear.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnClear.Id = 9
        Me.btnClear.ImageOptions.Image = CType(resources.GetObject("btnClear.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClear.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnClear.ItemAppearance.Normal.Options.UseFont = True
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Tag = ""
        '
        'btnAdd
        '
        Me.btnAdd.Caption = "Add"
        Me.btnAdd.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnAdd.Id = 0
        Me.btnAdd.ImageOptions.Image = CType(resources.GetObject("btnAdd.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAdd.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.ItemAppearance.Normal.Options.UseFont = True
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Tag = ""
        '
        'btnUpdate
        '
        Me.btnUpdate.Caption = "Update"
        Me.btnUpdate.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnUpdate.Id = 21
        Me.btnUpdate.ImageOptions.Image = CType(resources.GetObject("btnUpdate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUpdate.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnUpdate.ItemAppearance.Normal.Options.UseFont = True
        Me.btnUpdate.Name = "btnUpdate"
        '
        'btnLabels
        '
        Me.btnLabels.Caption = "Labels"
        Me.btnLabels.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnLabels.Id = 26
        Me.btnLabels.ImageOptions.Image = CType(resources.GetObject("btnLabels.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLabels.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLabels.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLabels.Name = "btnLabels"
        '
        'btnZoomAll
        '
        Me.btnZoomAll.Caption = "Zoom All"
        Me.btnZoomAll.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnZoomAll.Id = 22
        Me.btnZoomAll.ImageOptions.Image = CType(resources.GetObject("btnZoomAll.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomAll.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomAll.Name = "btnZoomAll"
        Me.btnZoomAll.ShortcutKeyDisplayString = "ZA"
        '
        'btnZoomWin
        '
        Me.btnZoomWin.Caption = "Zoom Window"
        Me.btnZoomWin.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnZoomWin.Id = 23
        Me.btnZoomWin.ImageOptions.Image = CType(resources.GetObject("btnZoomWin.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZoomWin.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnZoomWin.ItemAppearance.Normal.Options.UseFont = True
        Me.btnZoomWin.Name = "btnZoomWin"
        Me.btnZoomWin.ShortcutKeyDisplayString = "ZW"
        '
        'btnMovePt
        '
        Me.btnMovePt.Caption = "Move Point"
        Me.btnMovePt.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnMovePt.Id = 25
        Me.btnMovePt.ImageOptions.Image = CType(resources.GetObject("btnMovePt.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMovePt.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMovePt.ItemAppearance.Normal.Options.UseFont = True
        Me.btnMovePt.Name = "btnMovePt"
        Me.btnMovePt.ShortcutKeyDisplayString = "MP"
        '
        'btnConstPts
        '
        Me.btnConstPts.Caption = "Construction Points"
        Me.btnConstPts.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnConstPts.Id = 24
        Me.btnConstPts.ImageOptions.Image = CType(resources.GetObject("btnConstPts.ImageOptions.Image"), System.Drawing.Image)
        Me.btnConstPts.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnConstPts.ItemAppearance.Normal.Options.UseFont = True
        Me.btnConstPts.Name = "btnConstPts"
        Me.btnConstPts.ShortcutKeyDisplayString = "CP"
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
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 2
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Tag = ""
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Manager = Me.barTools
        Me.BarDockControl1.Size = New System.Drawing.Size(1680, 49)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 886)
        Me.BarDockControl2.Manager = Me.barTools
        Me.BarDockControl2.Size = New System.Drawing.Size(1680, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 49)
        Me.BarDockControl3.Manager = Me.barTools
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 837)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1680, 49)
        Me.BarDockControl4.Manager = Me.barTools
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 837)
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Point Grade"
        Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblScreen.Id = 16
        Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'mnuTools
        '
        Me.mnuTools.Caption = "Tools"
        Me.mnuTools.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.mnuTools.Id = 27
        Me.mnuTools.ImageOptions.Image = CType(resources.GetObject("mnuTools.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuTools.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.mnuTools.ItemAppearance.Normal.Options.UseFont = True
        Me.mnuTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnZoomAll, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnZoomWin, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnConstPts, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnMovePt, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.mnuTools.Name = "mnuTools"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AllowHtmlText = True
        Me.ToolTipController1.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ToolTipController1.Appearance.Options.UseFont = True
        Me.ToolTipController1.AppearanceTitle.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.ToolTipController1.AppearanceTitle.Options.UseFont = True
        Me.ToolTipController1.AutoPopDelay = 8000
        Me.ToolTipController1.CloseOnClick = DevExpress.Utils.DefaultBoolean.[False]
        Me.ToolTipController1.InitialDelay = 100
        Me.ToolTipController1.KeepWhileHovered = True
        Me.ToolTipController1.ReshowDelay = 10
        Me.ToolTipController1.RoundRadius = 15
        Me.ToolTipController1.ShowBeak = True
        '
        'frmPointGrade
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1680, 886)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmPointGrade"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Point Grade Style"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraScrollableControl14.ResumeLayout(False)
        Me.XtraScrollableControl14.PerformLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        Me.XtraScrollableControl4.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDirection1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optDirection0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.cboSizes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRules.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riTextHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

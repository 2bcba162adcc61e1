<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UI))
        Me.pnlSettingButton = New System.Windows.Forms.Panel()
        Me.lblSettings = New System.Windows.Forms.Label()
        Me.jpegCompression = New System.Windows.Forms.TrackBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCompressionWithPercentage = New System.Windows.Forms.TextBox()
        Me.switchFormat = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rdoOverwrite = New System.Windows.Forms.RadioButton()
        Me.rdoRename = New System.Windows.Forms.RadioButton()
        Me.rdoBrowseOutput = New System.Windows.Forms.RadioButton()
        Me.txtOutputPath = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pnlDragDrop = New System.Windows.Forms.Panel()
        Me.btnOpenFile = New DevComponents.DotNetBar.ButtonX()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OptionsTabsControl = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel13 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.btnSaveRenamePattern = New DevComponents.DotNetBar.ButtonX()
        Me.txtPattern = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlProClubSettings = New System.Windows.Forms.Panel()
        Me.lblConfirm = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtEmailAddress = New System.Windows.Forms.TextBox()
        Me.btnCheckEmail = New DevComponents.DotNetBar.ButtonX()
        Me.btnSaveLanguage = New DevComponents.DotNetBar.ButtonX()
        Me.boxUpdate = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxTopmost = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboLanguage = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tabSettings = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel16 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.btnBrowseOutputFolder = New DevComponents.DotNetBar.ButtonX()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rdoLossy = New System.Windows.Forms.RadioButton()
        Me.rdoLossless = New System.Windows.Forms.RadioButton()
        Me.lblCompression = New System.Windows.Forms.Label()
        Me.tabOutput = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel8 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.btnOpenWatermark = New DevComponents.DotNetBar.ButtonX()
        Me.boxEnableWatermark = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.pnlWatermarkLocation = New System.Windows.Forms.Panel()
        Me.lblOpacityValue = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlWatermarkLocationInner = New System.Windows.Forms.Panel()
        Me.boxSouthEast = New System.Windows.Forms.CheckBox()
        Me.boxSouthWest = New System.Windows.Forms.CheckBox()
        Me.boxSouth = New System.Windows.Forms.CheckBox()
        Me.boxEast = New System.Windows.Forms.CheckBox()
        Me.boxWest = New System.Windows.Forms.CheckBox()
        Me.boxCenter = New System.Windows.Forms.CheckBox()
        Me.boxNorthEast = New System.Windows.Forms.CheckBox()
        Me.boxNorthWest = New System.Windows.Forms.CheckBox()
        Me.boxNorth = New System.Windows.Forms.CheckBox()
        Me.lblWatermarkLocation = New System.Windows.Forms.Label()
        Me.sliderOpacity = New System.Windows.Forms.TrackBar()
        Me.picWatermarkPreview = New System.Windows.Forms.PictureBox()
        Me.txtWatermarkPath = New System.Windows.Forms.TextBox()
        Me.tabWatermark = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel18 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.boxRotate = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxEnableResize = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.pnlResizeControls = New System.Windows.Forms.Panel()
        Me.boxExtent = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxGreaterThan = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxAspectRatio = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rdo90Counterclockwise = New System.Windows.Forms.RadioButton()
        Me.rdo180 = New System.Windows.Forms.RadioButton()
        Me.rdo90Clockwise = New System.Windows.Forms.RadioButton()
        Me.tabEdit = New DevComponents.DotNetBar.SuperTabItem()
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pnlSettingButton.SuspendLayout()
        CType(Me.jpegCompression, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDragDrop.SuspendLayout()
        CType(Me.OptionsTabsControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsTabsControl.SuspendLayout()
        Me.SuperTabControlPanel13.SuspendLayout()
        Me.pnlProClubSettings.SuspendLayout()
        Me.SuperTabControlPanel16.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuperTabControlPanel8.SuspendLayout()
        Me.pnlWatermarkLocation.SuspendLayout()
        Me.pnlWatermarkLocationInner.SuspendLayout()
        CType(Me.sliderOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWatermarkPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel18.SuspendLayout()
        Me.pnlResizeControls.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSettingButton
        '
        Me.pnlSettingButton.BackColor = System.Drawing.SystemColors.Control
        Me.pnlSettingButton.Controls.Add(Me.lblSettings)
        Me.pnlSettingButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlSettingButton.Location = New System.Drawing.Point(0, 557)
        Me.pnlSettingButton.Name = "pnlSettingButton"
        Me.pnlSettingButton.Size = New System.Drawing.Size(426, 24)
        Me.pnlSettingButton.TabIndex = 1
        '
        'lblSettings
        '
        Me.lblSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSettings.AutoSize = True
        Me.lblSettings.Enabled = False
        Me.lblSettings.Font = New System.Drawing.Font("Open Sans", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSettings.ForeColor = System.Drawing.Color.Black
        Me.lblSettings.Location = New System.Drawing.Point(150, 3)
        Me.lblSettings.Name = "lblSettings"
        Me.lblSettings.Size = New System.Drawing.Size(124, 17)
        Me.lblSettings.TabIndex = 0
        Me.lblSettings.Text = "Show output settings"
        '
        'jpegCompression
        '
        Me.jpegCompression.BackColor = System.Drawing.Color.White
        Me.jpegCompression.Enabled = False
        Me.jpegCompression.Location = New System.Drawing.Point(159, 31)
        Me.jpegCompression.Maximum = 100
        Me.jpegCompression.Minimum = 1
        Me.jpegCompression.Name = "jpegCompression"
        Me.jpegCompression.Size = New System.Drawing.Size(157, 45)
        Me.jpegCompression.TabIndex = 2
        Me.jpegCompression.TickStyle = System.Windows.Forms.TickStyle.None
        Me.jpegCompression.Value = 100
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(14, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 17)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Output Format"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(163, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 17)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Output Quality"
        '
        'txtCompressionWithPercentage
        '
        Me.txtCompressionWithPercentage.Enabled = False
        Me.txtCompressionWithPercentage.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCompressionWithPercentage.Location = New System.Drawing.Point(322, 29)
        Me.txtCompressionWithPercentage.Name = "txtCompressionWithPercentage"
        Me.txtCompressionWithPercentage.Size = New System.Drawing.Size(56, 25)
        Me.txtCompressionWithPercentage.TabIndex = 5
        Me.txtCompressionWithPercentage.Text = "100%"
        Me.txtCompressionWithPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'switchFormat
        '
        Me.switchFormat.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.switchFormat.Location = New System.Drawing.Point(17, 32)
        Me.switchFormat.Name = "switchFormat"
        Me.switchFormat.OffBackColor = System.Drawing.Color.DodgerBlue
        Me.switchFormat.OffText = "PNG"
        Me.switchFormat.OffTextColor = System.Drawing.Color.White
        Me.switchFormat.OnBackColor = System.Drawing.Color.DodgerBlue
        Me.switchFormat.OnText = "JPG"
        Me.switchFormat.OnTextColor = System.Drawing.Color.White
        Me.switchFormat.Size = New System.Drawing.Size(98, 22)
        Me.switchFormat.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.switchFormat.SwitchBackColor = System.Drawing.Color.White
        Me.switchFormat.SwitchBorderColor = System.Drawing.Color.Silver
        Me.switchFormat.SwitchFont = New System.Drawing.Font("Open Sans", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.switchFormat.SwitchWidth = 40
        Me.switchFormat.TabIndex = 9
        Me.switchFormat.Value = True
        Me.switchFormat.ValueObject = "Y"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(14, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 17)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Output Location"
        '
        'rdoOverwrite
        '
        Me.rdoOverwrite.AutoSize = True
        Me.rdoOverwrite.BackColor = System.Drawing.Color.White
        Me.rdoOverwrite.Checked = True
        Me.rdoOverwrite.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoOverwrite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rdoOverwrite.Location = New System.Drawing.Point(17, 90)
        Me.rdoOverwrite.Name = "rdoOverwrite"
        Me.rdoOverwrite.Size = New System.Drawing.Size(130, 21)
        Me.rdoOverwrite.TabIndex = 11
        Me.rdoOverwrite.TabStop = True
        Me.rdoOverwrite.Text = "Overwrite original"
        Me.rdoOverwrite.UseVisualStyleBackColor = False
        '
        'rdoRename
        '
        Me.rdoRename.AutoSize = True
        Me.rdoRename.BackColor = System.Drawing.Color.White
        Me.rdoRename.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoRename.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rdoRename.Location = New System.Drawing.Point(17, 115)
        Me.rdoRename.Name = "rdoRename"
        Me.rdoRename.Size = New System.Drawing.Size(179, 21)
        Me.rdoRename.TabIndex = 12
        Me.rdoRename.Text = "Same folder, but renamed"
        Me.rdoRename.UseVisualStyleBackColor = False
        '
        'rdoBrowseOutput
        '
        Me.rdoBrowseOutput.AutoSize = True
        Me.rdoBrowseOutput.BackColor = System.Drawing.Color.White
        Me.rdoBrowseOutput.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoBrowseOutput.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rdoBrowseOutput.Location = New System.Drawing.Point(17, 141)
        Me.rdoBrowseOutput.Name = "rdoBrowseOutput"
        Me.rdoBrowseOutput.Size = New System.Drawing.Size(73, 21)
        Me.rdoBrowseOutput.TabIndex = 13
        Me.rdoBrowseOutput.Text = "Custom:"
        Me.rdoBrowseOutput.UseVisualStyleBackColor = False
        '
        'txtOutputPath
        '
        Me.txtOutputPath.BackColor = System.Drawing.Color.White
        Me.txtOutputPath.Enabled = False
        Me.txtOutputPath.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtOutputPath.Location = New System.Drawing.Point(99, 141)
        Me.txtOutputPath.Name = "txtOutputPath"
        Me.txtOutputPath.Size = New System.Drawing.Size(217, 22)
        Me.txtOutputPath.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(8, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 17)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Width:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(170, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 17)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Height:"
        '
        'txtWidth
        '
        Me.txtWidth.BackColor = System.Drawing.Color.White
        Me.txtWidth.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidth.Location = New System.Drawing.Point(69, 2)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(71, 22)
        Me.txtWidth.TabIndex = 20
        Me.txtWidth.Text = "1024"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(141, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 17)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "px"
        '
        'txtHeight
        '
        Me.txtHeight.BackColor = System.Drawing.Color.White
        Me.txtHeight.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeight.Location = New System.Drawing.Point(227, 2)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(71, 22)
        Me.txtHeight.TabIndex = 22
        Me.txtHeight.Text = "768"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(299, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 17)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "px"
        '
        'pnlDragDrop
        '
        Me.pnlDragDrop.AllowDrop = True
        Me.pnlDragDrop.BackgroundImage = My.Resources.Resources.dragdropUI
        Me.pnlDragDrop.Controls.Add(Me.btnOpenFile)
        Me.pnlDragDrop.Controls.Add(Me.ProgressBar1)
        Me.pnlDragDrop.Controls.Add(Me.Label3)
        Me.pnlDragDrop.Controls.Add(Me.Label2)
        Me.pnlDragDrop.Controls.Add(Me.Label1)
        Me.pnlDragDrop.Location = New System.Drawing.Point(16, 11)
        Me.pnlDragDrop.Name = "pnlDragDrop"
        Me.pnlDragDrop.Size = New System.Drawing.Size(395, 220)
        Me.pnlDragDrop.TabIndex = 0
        '
        'btnOpenFile
        '
        Me.btnOpenFile.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOpenFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpenFile.BackColor = System.Drawing.Color.White
        Me.btnOpenFile.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnOpenFile.FocusCuesEnabled = False
        Me.btnOpenFile.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenFile.Location = New System.Drawing.Point(244, 86)
        Me.btnOpenFile.Name = "btnOpenFile"
        Me.btnOpenFile.Size = New System.Drawing.Size(95, 34)
        Me.btnOpenFile.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnOpenFile.TabIndex = 67
        Me.btnOpenFile.Text = "Browse..."
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.Gold
        Me.ProgressBar1.Location = New System.Drawing.Point(49, 136)
        Me.ProgressBar1.MarqueeAnimationSpeed = 20
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(290, 10)
        Me.ProgressBar1.TabIndex = 4
        Me.ProgressBar1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(181, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 25)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "OR"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(56, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "(file or a folder)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.75!)
        Me.Label1.Location = New System.Drawing.Point(45, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Drag and Drop"
        '
        'OptionsTabsControl
        '
        Me.OptionsTabsControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OptionsTabsControl.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.OptionsTabsControl.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.OptionsTabsControl.ControlBox.MenuBox.Name = ""
        Me.OptionsTabsControl.ControlBox.Name = ""
        Me.OptionsTabsControl.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.OptionsTabsControl.ControlBox.MenuBox, Me.OptionsTabsControl.ControlBox.CloseBox})
        Me.OptionsTabsControl.Controls.Add(Me.SuperTabControlPanel16)
        Me.OptionsTabsControl.Controls.Add(Me.SuperTabControlPanel8)
        Me.OptionsTabsControl.Controls.Add(Me.SuperTabControlPanel13)
        Me.OptionsTabsControl.Controls.Add(Me.SuperTabControlPanel18)
        Me.OptionsTabsControl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsTabsControl.Location = New System.Drawing.Point(14, 9)
        Me.OptionsTabsControl.Margin = New System.Windows.Forms.Padding(0)
        Me.OptionsTabsControl.Name = "OptionsTabsControl"
        Me.OptionsTabsControl.ReorderTabsEnabled = False
        Me.OptionsTabsControl.SelectedTabFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.OptionsTabsControl.SelectedTabIndex = 0
        Me.OptionsTabsControl.Size = New System.Drawing.Size(395, 301)
        Me.OptionsTabsControl.TabFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.OptionsTabsControl.TabHorizontalSpacing = 10
        Me.OptionsTabsControl.TabIndex = 64
        Me.OptionsTabsControl.TabLayoutType = DevComponents.DotNetBar.eSuperTabLayoutType.SingleLineFit
        Me.OptionsTabsControl.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabOutput, Me.tabEdit, Me.tabWatermark, Me.tabSettings})
        Me.OptionsTabsControl.TabVerticalSpacing = 5
        Me.OptionsTabsControl.Text = "Options"
        '
        'SuperTabControlPanel13
        '
        Me.SuperTabControlPanel13.AutoScroll = True
        Me.SuperTabControlPanel13.Controls.Add(Me.btnSaveRenamePattern)
        Me.SuperTabControlPanel13.Controls.Add(Me.txtPattern)
        Me.SuperTabControlPanel13.Controls.Add(Me.Label13)
        Me.SuperTabControlPanel13.Controls.Add(Me.Label16)
        Me.SuperTabControlPanel13.Controls.Add(Me.pnlProClubSettings)
        Me.SuperTabControlPanel13.Controls.Add(Me.btnSaveLanguage)
        Me.SuperTabControlPanel13.Controls.Add(Me.boxUpdate)
        Me.SuperTabControlPanel13.Controls.Add(Me.boxTopmost)
        Me.SuperTabControlPanel13.Controls.Add(Me.Label14)
        Me.SuperTabControlPanel13.Controls.Add(Me.cboLanguage)
        Me.SuperTabControlPanel13.Controls.Add(Me.Label7)
        Me.SuperTabControlPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel13.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel13.Name = "SuperTabControlPanel13"
        Me.SuperTabControlPanel13.Size = New System.Drawing.Size(395, 301)
        Me.SuperTabControlPanel13.TabIndex = 1
        Me.SuperTabControlPanel13.TabItem = Me.tabSettings
        '
        'btnSaveRenamePattern
        '
        Me.btnSaveRenamePattern.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSaveRenamePattern.BackColor = System.Drawing.Color.White
        Me.btnSaveRenamePattern.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSaveRenamePattern.Enabled = False
        Me.btnSaveRenamePattern.FocusCuesEnabled = False
        Me.btnSaveRenamePattern.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveRenamePattern.Location = New System.Drawing.Point(243, 86)
        Me.btnSaveRenamePattern.Name = "btnSaveRenamePattern"
        Me.btnSaveRenamePattern.Size = New System.Drawing.Size(62, 23)
        Me.btnSaveRenamePattern.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSaveRenamePattern.TabIndex = 79
        Me.btnSaveRenamePattern.Text = "Save"
        '
        'txtPattern
        '
        Me.txtPattern.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPattern.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPattern.Location = New System.Drawing.Point(16, 86)
        Me.txtPattern.Name = "txtPattern"
        Me.txtPattern.Size = New System.Drawing.Size(221, 18)
        Me.txtPattern.TabIndex = 77
        Me.txtPattern.Text = "{original_filename}_bzzt"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(14, 65)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(130, 17)
        Me.Label13.TabIndex = 78
        Me.Label13.Text = "File Rename Pattern"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(12, 167)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 17)
        Me.Label16.TabIndex = 77
        Me.Label16.Text = "Update Settings"
        '
        'pnlProClubSettings
        '
        Me.pnlProClubSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlProClubSettings.Controls.Add(Me.lblConfirm)
        Me.pnlProClubSettings.Controls.Add(Me.Label15)
        Me.pnlProClubSettings.Controls.Add(Me.txtEmailAddress)
        Me.pnlProClubSettings.Controls.Add(Me.btnCheckEmail)
        Me.pnlProClubSettings.Location = New System.Drawing.Point(9, 215)
        Me.pnlProClubSettings.Name = "pnlProClubSettings"
        Me.pnlProClubSettings.Size = New System.Drawing.Size(383, 46)
        Me.pnlProClubSettings.TabIndex = 76
        Me.pnlProClubSettings.Visible = False
        '
        'lblConfirm
        '
        Me.lblConfirm.AutoSize = True
        Me.lblConfirm.BackColor = System.Drawing.Color.White
        Me.lblConfirm.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirm.Location = New System.Drawing.Point(316, 20)
        Me.lblConfirm.Name = "lblConfirm"
        Me.lblConfirm.Size = New System.Drawing.Size(48, 19)
        Me.lblConfirm.TabIndex = 76
        Me.lblConfirm.Text = "Status"
        Me.lblConfirm.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(3, 1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(353, 15)
        Me.Label15.TabIndex = 75
        Me.Label15.Text = "Enter your Pro Club email address to automatically install updates"
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmailAddress.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailAddress.Location = New System.Drawing.Point(6, 20)
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Size = New System.Drawing.Size(222, 23)
        Me.txtEmailAddress.TabIndex = 73
        '
        'btnCheckEmail
        '
        Me.btnCheckEmail.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCheckEmail.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCheckEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCheckEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckEmail.ImageTextSpacing = 2
        Me.btnCheckEmail.Location = New System.Drawing.Point(234, 20)
        Me.btnCheckEmail.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.btnCheckEmail.Name = "btnCheckEmail"
        Me.btnCheckEmail.Size = New System.Drawing.Size(76, 23)
        Me.btnCheckEmail.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btnCheckEmail.TabIndex = 74
        Me.btnCheckEmail.Text = "Confirm"
        '
        'btnSaveLanguage
        '
        Me.btnSaveLanguage.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSaveLanguage.BackColor = System.Drawing.Color.White
        Me.btnSaveLanguage.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSaveLanguage.FocusCuesEnabled = False
        Me.btnSaveLanguage.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveLanguage.Location = New System.Drawing.Point(243, 137)
        Me.btnSaveLanguage.Name = "btnSaveLanguage"
        Me.btnSaveLanguage.Size = New System.Drawing.Size(62, 23)
        Me.btnSaveLanguage.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSaveLanguage.TabIndex = 74
        Me.btnSaveLanguage.Text = "Save"
        '
        'boxUpdate
        '
        Me.boxUpdate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxUpdate.Checked = True
        Me.boxUpdate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxUpdate.CheckValue = "Y"
        Me.boxUpdate.FocusCuesEnabled = False
        Me.boxUpdate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxUpdate.Location = New System.Drawing.Point(13, 187)
        Me.boxUpdate.Name = "boxUpdate"
        Me.boxUpdate.Size = New System.Drawing.Size(360, 23)
        Me.boxUpdate.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.boxUpdate.TabIndex = 73
        Me.boxUpdate.Tag = ""
        Me.boxUpdate.Text = "Check for updates"
        Me.boxUpdate.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'boxTopmost
        '
        Me.boxTopmost.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxTopmost.Checked = True
        Me.boxTopmost.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxTopmost.CheckValue = "Y"
        Me.boxTopmost.FocusCuesEnabled = False
        Me.boxTopmost.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxTopmost.Location = New System.Drawing.Point(13, 32)
        Me.boxTopmost.Name = "boxTopmost"
        Me.boxTopmost.Size = New System.Drawing.Size(292, 23)
        Me.boxTopmost.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.boxTopmost.TabIndex = 72
        Me.boxTopmost.Tag = ""
        Me.boxTopmost.Text = "Place above active windows"
        Me.boxTopmost.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(11, 116)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 17)
        Me.Label14.TabIndex = 70
        Me.Label14.Text = "Language"
        '
        'cboLanguage
        '
        Me.cboLanguage.FocusCuesEnabled = False
        Me.cboLanguage.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLanguage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cboLanguage.FormattingEnabled = True
        Me.cboLanguage.Items.AddRange(New Object() {"English"})
        Me.cboLanguage.Location = New System.Drawing.Point(14, 137)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(223, 23)
        Me.cboLanguage.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cboLanguage.TabIndex = 67
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(11, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 17)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "General Options"
        '
        'tabSettings
        '
        Me.tabSettings.AttachedControl = Me.SuperTabControlPanel13
        Me.tabSettings.GlobalItem = False
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Text = "Settings"
        '
        'SuperTabControlPanel16
        '
        '
        '
        '
        Me.SuperTabControlPanel16.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.SuperTabControlPanel16.Controls.Add(Me.btnBrowseOutputFolder)
        Me.SuperTabControlPanel16.Controls.Add(Me.Panel3)
        Me.SuperTabControlPanel16.Controls.Add(Me.lblCompression)
        Me.SuperTabControlPanel16.Controls.Add(Me.Label4)
        Me.SuperTabControlPanel16.Controls.Add(Me.jpegCompression)
        Me.SuperTabControlPanel16.Controls.Add(Me.Label5)
        Me.SuperTabControlPanel16.Controls.Add(Me.txtCompressionWithPercentage)
        Me.SuperTabControlPanel16.Controls.Add(Me.switchFormat)
        Me.SuperTabControlPanel16.Controls.Add(Me.Label6)
        Me.SuperTabControlPanel16.Controls.Add(Me.rdoOverwrite)
        Me.SuperTabControlPanel16.Controls.Add(Me.rdoRename)
        Me.SuperTabControlPanel16.Controls.Add(Me.rdoBrowseOutput)
        Me.SuperTabControlPanel16.Controls.Add(Me.txtOutputPath)
        Me.SuperTabControlPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel16.Location = New System.Drawing.Point(0, 32)
        Me.SuperTabControlPanel16.Name = "SuperTabControlPanel16"
        Me.SuperTabControlPanel16.Size = New System.Drawing.Size(395, 269)
        Me.SuperTabControlPanel16.TabIndex = 2
        Me.SuperTabControlPanel16.TabItem = Me.tabOutput
        '
        'btnBrowseOutputFolder
        '
        Me.btnBrowseOutputFolder.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBrowseOutputFolder.BackColor = System.Drawing.Color.White
        Me.btnBrowseOutputFolder.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnBrowseOutputFolder.FocusCuesEnabled = False
        Me.btnBrowseOutputFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseOutputFolder.Location = New System.Drawing.Point(322, 141)
        Me.btnBrowseOutputFolder.Name = "btnBrowseOutputFolder"
        Me.btnBrowseOutputFolder.Size = New System.Drawing.Size(59, 22)
        Me.btnBrowseOutputFolder.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnBrowseOutputFolder.TabIndex = 76
        Me.btnBrowseOutputFolder.Text = "Browse..."
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rdoLossy)
        Me.Panel3.Controls.Add(Me.rdoLossless)
        Me.Panel3.Location = New System.Drawing.Point(3, 198)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(370, 60)
        Me.Panel3.TabIndex = 19
        '
        'rdoLossy
        '
        Me.rdoLossy.AutoSize = True
        Me.rdoLossy.Checked = True
        Me.rdoLossy.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoLossy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rdoLossy.Location = New System.Drawing.Point(14, 3)
        Me.rdoLossy.Name = "rdoLossy"
        Me.rdoLossy.Size = New System.Drawing.Size(158, 21)
        Me.rdoLossy.TabIndex = 17
        Me.rdoLossy.TabStop = True
        Me.rdoLossy.Text = "Lossy (Smaller Filesize)"
        Me.rdoLossy.UseVisualStyleBackColor = True
        '
        'rdoLossless
        '
        Me.rdoLossless.AutoSize = True
        Me.rdoLossless.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoLossless.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rdoLossless.Location = New System.Drawing.Point(14, 29)
        Me.rdoLossless.Name = "rdoLossless"
        Me.rdoLossless.Size = New System.Drawing.Size(164, 21)
        Me.rdoLossless.TabIndex = 18
        Me.rdoLossless.Text = "Lossless (Better Quality)"
        Me.rdoLossless.UseVisualStyleBackColor = True
        '
        'lblCompression
        '
        Me.lblCompression.AutoSize = True
        Me.lblCompression.BackColor = System.Drawing.Color.White
        Me.lblCompression.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblCompression.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCompression.Location = New System.Drawing.Point(14, 177)
        Me.lblCompression.Name = "lblCompression"
        Me.lblCompression.Size = New System.Drawing.Size(153, 17)
        Me.lblCompression.TabIndex = 16
        Me.lblCompression.Text = "Additional Compression"
        '
        'tabOutput
        '
        Me.tabOutput.AttachedControl = Me.SuperTabControlPanel16
        Me.tabOutput.GlobalItem = False
        Me.tabOutput.Name = "tabOutput"
        Me.tabOutput.Text = "Output"
        '
        'SuperTabControlPanel8
        '
        Me.SuperTabControlPanel8.Controls.Add(Me.btnOpenWatermark)
        Me.SuperTabControlPanel8.Controls.Add(Me.boxEnableWatermark)
        Me.SuperTabControlPanel8.Controls.Add(Me.pnlWatermarkLocation)
        Me.SuperTabControlPanel8.Controls.Add(Me.picWatermarkPreview)
        Me.SuperTabControlPanel8.Controls.Add(Me.txtWatermarkPath)
        Me.SuperTabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel8.Location = New System.Drawing.Point(0, 32)
        Me.SuperTabControlPanel8.Name = "SuperTabControlPanel8"
        Me.SuperTabControlPanel8.Size = New System.Drawing.Size(395, 269)
        Me.SuperTabControlPanel8.TabIndex = 0
        Me.SuperTabControlPanel8.TabItem = Me.tabWatermark
        '
        'btnOpenWatermark
        '
        Me.btnOpenWatermark.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOpenWatermark.BackColor = System.Drawing.Color.White
        Me.btnOpenWatermark.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnOpenWatermark.Enabled = False
        Me.btnOpenWatermark.FocusCuesEnabled = False
        Me.btnOpenWatermark.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenWatermark.Location = New System.Drawing.Point(317, 38)
        Me.btnOpenWatermark.Name = "btnOpenWatermark"
        Me.btnOpenWatermark.Size = New System.Drawing.Size(59, 22)
        Me.btnOpenWatermark.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnOpenWatermark.TabIndex = 75
        Me.btnOpenWatermark.Text = "Browse..."
        '
        'boxEnableWatermark
        '
        Me.boxEnableWatermark.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxEnableWatermark.FocusCuesEnabled = False
        Me.boxEnableWatermark.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.boxEnableWatermark.Location = New System.Drawing.Point(14, 10)
        Me.boxEnableWatermark.Name = "boxEnableWatermark"
        Me.boxEnableWatermark.Size = New System.Drawing.Size(295, 23)
        Me.boxEnableWatermark.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.boxEnableWatermark.TabIndex = 74
        Me.boxEnableWatermark.Tag = ""
        Me.boxEnableWatermark.Text = "Apply Watermark"
        Me.boxEnableWatermark.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'pnlWatermarkLocation
        '
        Me.pnlWatermarkLocation.Controls.Add(Me.lblOpacityValue)
        Me.pnlWatermarkLocation.Controls.Add(Me.Label8)
        Me.pnlWatermarkLocation.Controls.Add(Me.pnlWatermarkLocationInner)
        Me.pnlWatermarkLocation.Controls.Add(Me.lblWatermarkLocation)
        Me.pnlWatermarkLocation.Controls.Add(Me.sliderOpacity)
        Me.pnlWatermarkLocation.Enabled = False
        Me.pnlWatermarkLocation.Location = New System.Drawing.Point(17, 72)
        Me.pnlWatermarkLocation.Name = "pnlWatermarkLocation"
        Me.pnlWatermarkLocation.Size = New System.Drawing.Size(116, 162)
        Me.pnlWatermarkLocation.TabIndex = 69
        Me.pnlWatermarkLocation.Visible = False
        '
        'lblOpacityValue
        '
        Me.lblOpacityValue.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblOpacityValue.Location = New System.Drawing.Point(0, 147)
        Me.lblOpacityValue.Name = "lblOpacityValue"
        Me.lblOpacityValue.Size = New System.Drawing.Size(116, 15)
        Me.lblOpacityValue.TabIndex = 72
        Me.lblOpacityValue.Text = "100%"
        Me.lblOpacityValue.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Open Sans SemiBold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(3, 107)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 18)
        Me.Label8.TabIndex = 71
        Me.Label8.Text = "Opacity"
        '
        'pnlWatermarkLocationInner
        '
        Me.pnlWatermarkLocationInner.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlWatermarkLocationInner.Controls.Add(Me.boxSouthEast)
        Me.pnlWatermarkLocationInner.Controls.Add(Me.boxSouthWest)
        Me.pnlWatermarkLocationInner.Controls.Add(Me.boxSouth)
        Me.pnlWatermarkLocationInner.Controls.Add(Me.boxEast)
        Me.pnlWatermarkLocationInner.Controls.Add(Me.boxWest)
        Me.pnlWatermarkLocationInner.Controls.Add(Me.boxCenter)
        Me.pnlWatermarkLocationInner.Controls.Add(Me.boxNorthEast)
        Me.pnlWatermarkLocationInner.Controls.Add(Me.boxNorthWest)
        Me.pnlWatermarkLocationInner.Controls.Add(Me.boxNorth)
        Me.pnlWatermarkLocationInner.Location = New System.Drawing.Point(12, 27)
        Me.pnlWatermarkLocationInner.Name = "pnlWatermarkLocationInner"
        Me.pnlWatermarkLocationInner.Size = New System.Drawing.Size(70, 70)
        Me.pnlWatermarkLocationInner.TabIndex = 70
        '
        'boxSouthEast
        '
        Me.boxSouthEast.AutoSize = True
        Me.boxSouthEast.Checked = True
        Me.boxSouthEast.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxSouthEast.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxSouthEast.ForeColor = System.Drawing.Color.Black
        Me.boxSouthEast.Location = New System.Drawing.Point(49, 48)
        Me.boxSouthEast.Name = "boxSouthEast"
        Me.boxSouthEast.Size = New System.Drawing.Size(15, 14)
        Me.boxSouthEast.TabIndex = 76
        Me.boxSouthEast.UseVisualStyleBackColor = True
        '
        'boxSouthWest
        '
        Me.boxSouthWest.AutoSize = True
        Me.boxSouthWest.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxSouthWest.Location = New System.Drawing.Point(7, 48)
        Me.boxSouthWest.Name = "boxSouthWest"
        Me.boxSouthWest.Size = New System.Drawing.Size(15, 14)
        Me.boxSouthWest.TabIndex = 74
        Me.boxSouthWest.UseVisualStyleBackColor = True
        '
        'boxSouth
        '
        Me.boxSouth.AutoSize = True
        Me.boxSouth.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxSouth.ForeColor = System.Drawing.Color.Black
        Me.boxSouth.Location = New System.Drawing.Point(28, 48)
        Me.boxSouth.Name = "boxSouth"
        Me.boxSouth.Size = New System.Drawing.Size(15, 14)
        Me.boxSouth.TabIndex = 75
        Me.boxSouth.UseVisualStyleBackColor = True
        '
        'boxEast
        '
        Me.boxEast.AutoSize = True
        Me.boxEast.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxEast.ForeColor = System.Drawing.Color.Black
        Me.boxEast.Location = New System.Drawing.Point(49, 28)
        Me.boxEast.Name = "boxEast"
        Me.boxEast.Size = New System.Drawing.Size(15, 14)
        Me.boxEast.TabIndex = 73
        Me.boxEast.UseVisualStyleBackColor = True
        '
        'boxWest
        '
        Me.boxWest.AutoSize = True
        Me.boxWest.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxWest.Location = New System.Drawing.Point(7, 28)
        Me.boxWest.Name = "boxWest"
        Me.boxWest.Size = New System.Drawing.Size(15, 14)
        Me.boxWest.TabIndex = 71
        Me.boxWest.UseVisualStyleBackColor = True
        '
        'boxCenter
        '
        Me.boxCenter.AutoSize = True
        Me.boxCenter.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxCenter.ForeColor = System.Drawing.Color.Black
        Me.boxCenter.Location = New System.Drawing.Point(28, 28)
        Me.boxCenter.Name = "boxCenter"
        Me.boxCenter.Size = New System.Drawing.Size(15, 14)
        Me.boxCenter.TabIndex = 72
        Me.boxCenter.UseVisualStyleBackColor = True
        '
        'boxNorthEast
        '
        Me.boxNorthEast.AutoSize = True
        Me.boxNorthEast.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxNorthEast.ForeColor = System.Drawing.Color.Black
        Me.boxNorthEast.Location = New System.Drawing.Point(49, 8)
        Me.boxNorthEast.Name = "boxNorthEast"
        Me.boxNorthEast.Size = New System.Drawing.Size(15, 14)
        Me.boxNorthEast.TabIndex = 70
        Me.boxNorthEast.UseVisualStyleBackColor = True
        '
        'boxNorthWest
        '
        Me.boxNorthWest.AutoSize = True
        Me.boxNorthWest.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxNorthWest.Location = New System.Drawing.Point(7, 8)
        Me.boxNorthWest.Name = "boxNorthWest"
        Me.boxNorthWest.Size = New System.Drawing.Size(15, 14)
        Me.boxNorthWest.TabIndex = 68
        Me.boxNorthWest.UseVisualStyleBackColor = True
        '
        'boxNorth
        '
        Me.boxNorth.AutoSize = True
        Me.boxNorth.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxNorth.ForeColor = System.Drawing.Color.Black
        Me.boxNorth.Location = New System.Drawing.Point(28, 8)
        Me.boxNorth.Name = "boxNorth"
        Me.boxNorth.Size = New System.Drawing.Size(15, 14)
        Me.boxNorth.TabIndex = 69
        Me.boxNorth.UseVisualStyleBackColor = True
        '
        'lblWatermarkLocation
        '
        Me.lblWatermarkLocation.AutoSize = True
        Me.lblWatermarkLocation.BackColor = System.Drawing.Color.White
        Me.lblWatermarkLocation.Font = New System.Drawing.Font("Open Sans SemiBold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWatermarkLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblWatermarkLocation.Location = New System.Drawing.Point(3, 3)
        Me.lblWatermarkLocation.Name = "lblWatermarkLocation"
        Me.lblWatermarkLocation.Size = New System.Drawing.Size(62, 18)
        Me.lblWatermarkLocation.TabIndex = 67
        Me.lblWatermarkLocation.Text = "Location"
        '
        'sliderOpacity
        '
        Me.sliderOpacity.BackColor = System.Drawing.Color.White
        Me.sliderOpacity.Location = New System.Drawing.Point(1, 126)
        Me.sliderOpacity.Maximum = 100
        Me.sliderOpacity.Minimum = 1
        Me.sliderOpacity.Name = "sliderOpacity"
        Me.sliderOpacity.Size = New System.Drawing.Size(112, 45)
        Me.sliderOpacity.TabIndex = 67
        Me.sliderOpacity.TickStyle = System.Windows.Forms.TickStyle.None
        Me.sliderOpacity.Value = 100
        '
        'picWatermarkPreview
        '
        Me.picWatermarkPreview.Location = New System.Drawing.Point(139, 72)
        Me.picWatermarkPreview.Name = "picWatermarkPreview"
        Me.picWatermarkPreview.Size = New System.Drawing.Size(237, 162)
        Me.picWatermarkPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWatermarkPreview.TabIndex = 68
        Me.picWatermarkPreview.TabStop = False
        '
        'txtWatermarkPath
        '
        Me.txtWatermarkPath.BackColor = System.Drawing.Color.White
        Me.txtWatermarkPath.Enabled = False
        Me.txtWatermarkPath.Font = New System.Drawing.Font("Open Sans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWatermarkPath.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtWatermarkPath.Location = New System.Drawing.Point(17, 38)
        Me.txtWatermarkPath.Name = "txtWatermarkPath"
        Me.txtWatermarkPath.Size = New System.Drawing.Size(294, 22)
        Me.txtWatermarkPath.TabIndex = 67
        '
        'tabWatermark
        '
        Me.tabWatermark.AttachedControl = Me.SuperTabControlPanel8
        Me.tabWatermark.GlobalItem = False
        Me.tabWatermark.Name = "tabWatermark"
        Me.tabWatermark.Text = "Watermark"
        '
        'SuperTabControlPanel18
        '
        Me.SuperTabControlPanel18.Controls.Add(Me.boxRotate)
        Me.SuperTabControlPanel18.Controls.Add(Me.boxEnableResize)
        Me.SuperTabControlPanel18.Controls.Add(Me.pnlResizeControls)
        Me.SuperTabControlPanel18.Controls.Add(Me.rdo90Counterclockwise)
        Me.SuperTabControlPanel18.Controls.Add(Me.rdo180)
        Me.SuperTabControlPanel18.Controls.Add(Me.rdo90Clockwise)
        Me.SuperTabControlPanel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel18.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel18.Name = "SuperTabControlPanel18"
        Me.SuperTabControlPanel18.Size = New System.Drawing.Size(395, 301)
        Me.SuperTabControlPanel18.TabIndex = 4
        Me.SuperTabControlPanel18.TabItem = Me.tabEdit
        '
        'boxRotate
        '
        Me.boxRotate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxRotate.FocusCuesEnabled = False
        Me.boxRotate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.boxRotate.Location = New System.Drawing.Point(17, 163)
        Me.boxRotate.Name = "boxRotate"
        Me.boxRotate.Size = New System.Drawing.Size(295, 23)
        Me.boxRotate.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.boxRotate.TabIndex = 76
        Me.boxRotate.Tag = ""
        Me.boxRotate.Text = "Rotate"
        Me.boxRotate.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'boxEnableResize
        '
        Me.boxEnableResize.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxEnableResize.Checked = True
        Me.boxEnableResize.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxEnableResize.CheckValue = "Y"
        Me.boxEnableResize.FocusCuesEnabled = False
        Me.boxEnableResize.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.boxEnableResize.Location = New System.Drawing.Point(14, 10)
        Me.boxEnableResize.Name = "boxEnableResize"
        Me.boxEnableResize.Size = New System.Drawing.Size(295, 23)
        Me.boxEnableResize.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.boxEnableResize.TabIndex = 75
        Me.boxEnableResize.Tag = ""
        Me.boxEnableResize.Text = "Resize"
        Me.boxEnableResize.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'pnlResizeControls
        '
        Me.pnlResizeControls.Controls.Add(Me.boxExtent)
        Me.pnlResizeControls.Controls.Add(Me.boxGreaterThan)
        Me.pnlResizeControls.Controls.Add(Me.boxAspectRatio)
        Me.pnlResizeControls.Controls.Add(Me.Label9)
        Me.pnlResizeControls.Controls.Add(Me.txtWidth)
        Me.pnlResizeControls.Controls.Add(Me.Label11)
        Me.pnlResizeControls.Controls.Add(Me.Label10)
        Me.pnlResizeControls.Controls.Add(Me.txtHeight)
        Me.pnlResizeControls.Controls.Add(Me.Label12)
        Me.pnlResizeControls.Location = New System.Drawing.Point(18, 35)
        Me.pnlResizeControls.Name = "pnlResizeControls"
        Me.pnlResizeControls.Size = New System.Drawing.Size(375, 117)
        Me.pnlResizeControls.TabIndex = 32
        '
        'boxExtent
        '
        Me.boxExtent.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxExtent.FocusCuesEnabled = False
        Me.boxExtent.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxExtent.Location = New System.Drawing.Point(7, 81)
        Me.boxExtent.Name = "boxExtent"
        Me.boxExtent.Size = New System.Drawing.Size(351, 23)
        Me.boxExtent.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.boxExtent.TabIndex = 77
        Me.boxExtent.Tag = ""
        Me.boxExtent.Text = "Extent (make background square)"
        Me.boxExtent.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'boxGreaterThan
        '
        Me.boxGreaterThan.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxGreaterThan.Checked = True
        Me.boxGreaterThan.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxGreaterThan.CheckValue = "Y"
        Me.boxGreaterThan.FocusCuesEnabled = False
        Me.boxGreaterThan.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxGreaterThan.Location = New System.Drawing.Point(7, 31)
        Me.boxGreaterThan.Name = "boxGreaterThan"
        Me.boxGreaterThan.Size = New System.Drawing.Size(365, 23)
        Me.boxGreaterThan.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.boxGreaterThan.TabIndex = 74
        Me.boxGreaterThan.Tag = ""
        Me.boxGreaterThan.Text = "Only resize if original is larger"
        Me.boxGreaterThan.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'boxAspectRatio
        '
        Me.boxAspectRatio.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxAspectRatio.Checked = True
        Me.boxAspectRatio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxAspectRatio.CheckValue = "Y"
        Me.boxAspectRatio.FocusCuesEnabled = False
        Me.boxAspectRatio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxAspectRatio.Location = New System.Drawing.Point(7, 57)
        Me.boxAspectRatio.Name = "boxAspectRatio"
        Me.boxAspectRatio.Size = New System.Drawing.Size(365, 23)
        Me.boxAspectRatio.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.boxAspectRatio.TabIndex = 73
        Me.boxAspectRatio.Tag = ""
        Me.boxAspectRatio.Text = "Maintain aspect ratio"
        Me.boxAspectRatio.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        '
        'rdo90Counterclockwise
        '
        Me.rdo90Counterclockwise.AutoSize = True
        Me.rdo90Counterclockwise.Enabled = False
        Me.rdo90Counterclockwise.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.rdo90Counterclockwise.Location = New System.Drawing.Point(26, 227)
        Me.rdo90Counterclockwise.Name = "rdo90Counterclockwise"
        Me.rdo90Counterclockwise.Size = New System.Drawing.Size(149, 21)
        Me.rdo90Counterclockwise.TabIndex = 29
        Me.rdo90Counterclockwise.Text = "90° Counterclockwise"
        Me.rdo90Counterclockwise.UseVisualStyleBackColor = True
        '
        'rdo180
        '
        Me.rdo180.AutoSize = True
        Me.rdo180.Enabled = False
        Me.rdo180.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.rdo180.Location = New System.Drawing.Point(26, 206)
        Me.rdo180.Name = "rdo180"
        Me.rdo180.Size = New System.Drawing.Size(52, 21)
        Me.rdo180.TabIndex = 28
        Me.rdo180.Text = "180°"
        Me.rdo180.UseVisualStyleBackColor = True
        '
        'rdo90Clockwise
        '
        Me.rdo90Clockwise.AutoSize = True
        Me.rdo90Clockwise.Enabled = False
        Me.rdo90Clockwise.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.rdo90Clockwise.Location = New System.Drawing.Point(26, 185)
        Me.rdo90Clockwise.Name = "rdo90Clockwise"
        Me.rdo90Clockwise.Size = New System.Drawing.Size(105, 21)
        Me.rdo90Clockwise.TabIndex = 27
        Me.rdo90Clockwise.Text = "90° Clockwise"
        Me.rdo90Clockwise.UseVisualStyleBackColor = True
        '
        'tabEdit
        '
        Me.tabEdit.AttachedControl = Me.SuperTabControlPanel18
        Me.tabEdit.GlobalItem = False
        Me.tabEdit.Name = "tabEdit"
        Me.tabEdit.Text = "Edit"
        '
        'StyleManager1
        '
        Me.StyleManager1.ManagerColorTint = System.Drawing.Color.White
        Me.StyleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Silver
        Me.StyleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.Yellow)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnlDragDrop)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(426, 244)
        Me.Panel1.TabIndex = 65
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.OptionsTabsControl)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 244)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(426, 313)
        Me.Panel2.TabIndex = 66
        '
        'UI
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(426, 581)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlSettingButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(441, 310)
        Me.Name = "UI"
        Me.Text = "Bzzt! Image Editor 1.3"
        Me.TopMost = True
        Me.pnlSettingButton.ResumeLayout(False)
        Me.pnlSettingButton.PerformLayout()
        CType(Me.jpegCompression, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDragDrop.ResumeLayout(False)
        Me.pnlDragDrop.PerformLayout()
        CType(Me.OptionsTabsControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsTabsControl.ResumeLayout(False)
        Me.SuperTabControlPanel13.ResumeLayout(False)
        Me.SuperTabControlPanel13.PerformLayout()
        Me.pnlProClubSettings.ResumeLayout(False)
        Me.pnlProClubSettings.PerformLayout()
        Me.SuperTabControlPanel16.ResumeLayout(False)
        Me.SuperTabControlPanel16.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.SuperTabControlPanel8.ResumeLayout(False)
        Me.SuperTabControlPanel8.PerformLayout()
        Me.pnlWatermarkLocation.ResumeLayout(False)
        Me.pnlWatermarkLocation.PerformLayout()
        Me.pnlWatermarkLocationInner.ResumeLayout(False)
        Me.pnlWatermarkLocationInner.PerformLayout()
        CType(Me.sliderOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWatermarkPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel18.ResumeLayout(False)
        Me.SuperTabControlPanel18.PerformLayout()
        Me.pnlResizeControls.ResumeLayout(False)
        Me.pnlResizeControls.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlDragDrop As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlSettingButton As System.Windows.Forms.Panel
    Friend WithEvents lblSettings As System.Windows.Forms.Label
    Friend WithEvents jpegCompression As System.Windows.Forms.TrackBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCompressionWithPercentage As System.Windows.Forms.TextBox
    Friend WithEvents switchFormat As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rdoOverwrite As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRename As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBrowseOutput As System.Windows.Forms.RadioButton
    Friend WithEvents txtOutputPath As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents OptionsTabsControl As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel16 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabOutput As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel18 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabEdit As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel8 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabWatermark As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel13 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabSettings As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboLanguage As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents rdo90Counterclockwise As System.Windows.Forms.RadioButton
    Friend WithEvents rdo180 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo90Clockwise As System.Windows.Forms.RadioButton
    Friend WithEvents pnlResizeControls As System.Windows.Forms.Panel
    Friend WithEvents rdoLossless As System.Windows.Forms.RadioButton
    Friend WithEvents rdoLossy As System.Windows.Forms.RadioButton
    Friend WithEvents lblCompression As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnOpenFile As DevComponents.DotNetBar.ButtonX
    Friend WithEvents picWatermarkPreview As System.Windows.Forms.PictureBox
    Friend WithEvents txtWatermarkPath As System.Windows.Forms.TextBox
    Friend WithEvents pnlWatermarkLocation As System.Windows.Forms.Panel
    Friend WithEvents lblWatermarkLocation As System.Windows.Forms.Label
    Friend WithEvents pnlWatermarkLocationInner As System.Windows.Forms.Panel
    Friend WithEvents boxNorth As System.Windows.Forms.CheckBox
    Friend WithEvents boxNorthWest As System.Windows.Forms.CheckBox
    Friend WithEvents boxSouthEast As System.Windows.Forms.CheckBox
    Friend WithEvents boxSouthWest As System.Windows.Forms.CheckBox
    Friend WithEvents boxSouth As System.Windows.Forms.CheckBox
    Friend WithEvents boxEast As System.Windows.Forms.CheckBox
    Friend WithEvents boxWest As System.Windows.Forms.CheckBox
    Friend WithEvents boxCenter As System.Windows.Forms.CheckBox
    Friend WithEvents boxNorthEast As System.Windows.Forms.CheckBox
    Friend WithEvents boxTopmost As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxUpdate As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnSaveLanguage As DevComponents.DotNetBar.ButtonX
    Friend WithEvents boxEnableWatermark As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnOpenWatermark As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnBrowseOutputFolder As DevComponents.DotNetBar.ButtonX
    Friend WithEvents boxEnableResize As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxAspectRatio As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxGreaterThan As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxRotate As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents sliderOpacity As System.Windows.Forms.TrackBar
    Friend WithEvents lblOpacityValue As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents pnlProClubSettings As System.Windows.Forms.Panel
    Friend WithEvents lblConfirm As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtEmailAddress As TextBox
    Friend WithEvents btnCheckEmail As DevComponents.DotNetBar.ButtonX
    Friend WithEvents boxExtent As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtPattern As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents btnSaveRenamePattern As DevComponents.DotNetBar.ButtonX
End Class

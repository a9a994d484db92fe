Partial Class sceyeSphere_Panel
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sceyeSphere_Panel))
        Me.ToolTip_Main = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonTwainAcquire = New System.Windows.Forms.Button()
        Me.ButtonImport = New System.Windows.Forms.Button()
        Me.ButtonHotfolder = New System.Windows.Forms.Button()
        Me.TLP_Main = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelExport = New System.Windows.Forms.Panel()
        Me.ToggleButton1 = New ToggleButton.ToggleButton()
        Me.ProgressBarHotFolder = New System.Windows.Forms.ProgressBar()
        Me.PanelSceye = New System.Windows.Forms.Panel()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button_ScanModes = New System.Windows.Forms.Button()
        Me.Button_SceyeSettings = New System.Windows.Forms.Button()
        Me.Button_ManualScan = New System.Windows.Forms.Button()
        Me.PanelViewer = New System.Windows.Forms.Panel()
        Me.ProgressBarImport = New System.Windows.Forms.ProgressBar()
        Me.PanelScanMode = New System.Windows.Forms.Panel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TLP_Config = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelC7 = New System.Windows.Forms.Panel()
        Me.ButtonExitConfig = New System.Windows.Forms.Button()
        Me.PanelC6 = New System.Windows.Forms.Panel()
        Me.PanelC5 = New System.Windows.Forms.Panel()
        Me.PanelC4 = New System.Windows.Forms.Panel()
        Me.ButtonExportList = New System.Windows.Forms.Button()
        Me.PanelC3 = New System.Windows.Forms.Panel()
        Me.ButtonHelp = New System.Windows.Forms.Button()
        Me.PanelC2 = New System.Windows.Forms.Panel()
        Me.ButtonTutorial = New System.Windows.Forms.Button()
        Me.PanelC1 = New System.Windows.Forms.Panel()
        Me.ButtonConfig = New System.Windows.Forms.Button()
        Me.TLP_Sceye = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelS7 = New System.Windows.Forms.Panel()
        Me.ButtonExitSceye = New System.Windows.Forms.Button()
        Me.PanelS4 = New System.Windows.Forms.Panel()
        Me.ButtonTimescan = New System.Windows.Forms.Button()
        Me.PanelS3 = New System.Windows.Forms.Panel()
        Me.ButtonMultiscan = New System.Windows.Forms.Button()
        Me.PanelS2 = New System.Windows.Forms.Panel()
        Me.ButtonAutoscan = New System.Windows.Forms.Button()
        Me.PanelS1 = New System.Windows.Forms.Panel()
        Me.ButtonManualScan = New System.Windows.Forms.Button()
        Me.PanelS8 = New System.Windows.Forms.Panel()
        Me.ButtonBookmode = New System.Windows.Forms.Button()
        Me.TLP_SceyeSettings = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelE7 = New System.Windows.Forms.Panel()
        Me.ButtonExitSceyeSettings = New System.Windows.Forms.Button()
        Me.PanelE6 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ButtonA3Right = New System.Windows.Forms.Button()
        Me.ButtonA3Left = New System.Windows.Forms.Button()
        Me.ButtonA3Quer = New System.Windows.Forms.Button()
        Me.PanelE5 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ButtonLight = New System.Windows.Forms.Button()
        Me.ButtonLaser = New System.Windows.Forms.Button()
        Me.PanelE4 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ButtonBrightnessContrast = New System.Windows.Forms.Button()
        Me.PanelE3 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ButtonTextfilter = New System.Windows.Forms.Button()
        Me.PanelE2 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ButtonIntelliCrop = New System.Windows.Forms.Button()
        Me.ButtonAutoCrop = New System.Windows.Forms.Button()
        Me.ButtonNoCrop = New System.Windows.Forms.Button()
        Me.PanelE1 = New System.Windows.Forms.Panel()
        Me.ButtonDPI = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ButtonBW = New System.Windows.Forms.Button()
        Me.ButtonGrey = New System.Windows.Forms.Button()
        Me.ButtonColour = New System.Windows.Forms.Button()
        Me.TLP_Export = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelX7 = New System.Windows.Forms.Panel()
        Me.ButtonExitExport = New System.Windows.Forms.Button()
        Me.PanelX6 = New System.Windows.Forms.Panel()
        Me.PanelX5 = New System.Windows.Forms.Panel()
        Me.PanelX4 = New System.Windows.Forms.Panel()
        Me.PanelX3 = New System.Windows.Forms.Panel()
        Me.PanelX2 = New System.Windows.Forms.Panel()
        Me.PanelX1 = New System.Windows.Forms.Panel()
        Me.TLP_ContrastBrightness = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelB1 = New System.Windows.Forms.Panel()
        Me.ButtonExitContrast = New System.Windows.Forms.Button()
        Me.PanelB2 = New System.Windows.Forms.Panel()
        Me.PanelB3 = New System.Windows.Forms.Panel()
        Me.PanelB5 = New System.Windows.Forms.Panel()
        Me.ButtonBrightnessMinus = New System.Windows.Forms.Button()
        Me.ButtonBrightnessPlus = New System.Windows.Forms.Button()
        Me.ButtonContrastMinus = New System.Windows.Forms.Button()
        Me.ButtonContrastPlus = New System.Windows.Forms.Button()
        Me.Sceye_BrightnessSlider = New JaltaVel.sceye_VerticalSlider()
        Me.Sceye_ContrastSlider = New JaltaVel.sceye_VerticalSlider()
        Me.PanelB7 = New System.Windows.Forms.Panel()
        Me.ToggleButtonAutoBrightness = New ToggleButton.ToggleButton()
        Me.ToggleButtonAutoContrast = New ToggleButton.ToggleButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ButtonAutoContrast = New System.Windows.Forms.Button()
        Me.ButtonAutoBrightness = New System.Windows.Forms.Button()
        Me.TLP_Edit = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelBK1 = New System.Windows.Forms.Panel()
        Me.ButtonExitEdit = New System.Windows.Forms.Button()
        Me.PanelBK3 = New System.Windows.Forms.Panel()
        Me.PanelBK5 = New System.Windows.Forms.Panel()
        Me.PanelBK4 = New System.Windows.Forms.Panel()
        Me.PanelBK2 = New System.Windows.Forms.Panel()
        Me.PanelBK6 = New System.Windows.Forms.Panel()
        Me.TLP_Timedscan = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelT6 = New System.Windows.Forms.Panel()
        Me.ButtonExitTimedscan = New System.Windows.Forms.Button()
        Me.PanelT7 = New System.Windows.Forms.Panel()
        Me.TimedScanText = New System.Windows.Forms.TextBox()
        Me.TimedTimerTextBox = New System.Windows.Forms.TextBox()
        Me.PanelT8 = New System.Windows.Forms.Panel()
        Me.PanelT9 = New System.Windows.Forms.Panel()
        Me.Sceye_VerticalTimerTime = New JaltaVel.sceye_VerticalSlider()
        Me.PanelT10 = New System.Windows.Forms.Panel()
        Me.ToggleButtonTimedScan = New ToggleButton.ToggleButton()
        Me.ProgressBarTimerTime = New System.Windows.Forms.ProgressBar()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TimerHotFolderProgress = New System.Windows.Forms.Timer(Me.components)
        Me.TLP_Main.SuspendLayout()
        Me.PanelExport.SuspendLayout()
        Me.PanelSceye.SuspendLayout()
        Me.PanelViewer.SuspendLayout()
        Me.PanelScanMode.SuspendLayout()
        Me.TLP_Config.SuspendLayout()
        Me.PanelC7.SuspendLayout()
        Me.PanelC4.SuspendLayout()
        Me.PanelC3.SuspendLayout()
        Me.PanelC2.SuspendLayout()
        Me.PanelC1.SuspendLayout()
        Me.TLP_Sceye.SuspendLayout()
        Me.PanelS7.SuspendLayout()
        Me.PanelS4.SuspendLayout()
        Me.PanelS3.SuspendLayout()
        Me.PanelS2.SuspendLayout()
        Me.PanelS1.SuspendLayout()
        Me.PanelS8.SuspendLayout()
        Me.TLP_SceyeSettings.SuspendLayout()
        Me.PanelE7.SuspendLayout()
        Me.PanelE6.SuspendLayout()
        Me.PanelE5.SuspendLayout()
        Me.PanelE4.SuspendLayout()
        Me.PanelE3.SuspendLayout()
        Me.PanelE2.SuspendLayout()
        Me.PanelE1.SuspendLayout()
        Me.TLP_Export.SuspendLayout()
        Me.PanelX7.SuspendLayout()
        Me.TLP_ContrastBrightness.SuspendLayout()
        Me.PanelB1.SuspendLayout()
        Me.PanelB3.SuspendLayout()
        Me.PanelB5.SuspendLayout()
        Me.PanelB7.SuspendLayout()
        Me.TLP_Edit.SuspendLayout()
        Me.PanelBK1.SuspendLayout()
        Me.TLP_Timedscan.SuspendLayout()
        Me.PanelT6.SuspendLayout()
        Me.PanelT7.SuspendLayout()
        Me.PanelT8.SuspendLayout()
        Me.PanelT9.SuspendLayout()
        Me.PanelT10.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip_Main
        '
        Me.ToolTip_Main.AutoPopDelay = 10000
        Me.ToolTip_Main.InitialDelay = 500
        Me.ToolTip_Main.IsBalloon = True
        Me.ToolTip_Main.ReshowDelay = 100
        '
        'ButtonTwainAcquire
        '
        Me.ButtonTwainAcquire.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonTwainAcquire.BackgroundImage = CType(resources.GetObject("ButtonTwainAcquire.BackgroundImage"), System.Drawing.Image)
        Me.ButtonTwainAcquire.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonTwainAcquire.FlatAppearance.BorderSize = 0
        Me.ButtonTwainAcquire.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTwainAcquire.ForeColor = System.Drawing.Color.White
        Me.ButtonTwainAcquire.ImageKey = "(Keine)"
        Me.ButtonTwainAcquire.Location = New System.Drawing.Point(0, 35)
        Me.ButtonTwainAcquire.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonTwainAcquire.Name = "ButtonTwainAcquire"
        Me.ButtonTwainAcquire.Size = New System.Drawing.Size(70, 90)
        Me.ButtonTwainAcquire.TabIndex = 121
        Me.ButtonTwainAcquire.Text = "Acquire"
        Me.ButtonTwainAcquire.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonTwainAcquire.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonTwainAcquire.UseVisualStyleBackColor = False
        '
        'ButtonImport
        '
        Me.ButtonImport.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonImport.BackgroundImage = CType(resources.GetObject("ButtonImport.BackgroundImage"), System.Drawing.Image)
        Me.ButtonImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonImport.FlatAppearance.BorderSize = 0
        Me.ButtonImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonImport.ForeColor = System.Drawing.Color.White
        Me.ButtonImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonImport.ImageKey = "(Keine)"
        Me.ButtonImport.Location = New System.Drawing.Point(5, 42)
        Me.ButtonImport.Name = "ButtonImport"
        Me.ButtonImport.Size = New System.Drawing.Size(90, 75)
        Me.ButtonImport.TabIndex = 115
        Me.ButtonImport.Text = "Open/Load"
        Me.ButtonImport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonImport.UseVisualStyleBackColor = False
        '
        'ButtonHotfolder
        '
        Me.ButtonHotfolder.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonHotfolder.BackgroundImage = CType(resources.GetObject("ButtonHotfolder.BackgroundImage"), System.Drawing.Image)
        Me.ButtonHotfolder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonHotfolder.FlatAppearance.BorderSize = 0
        Me.ButtonHotfolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonHotfolder.ForeColor = System.Drawing.Color.White
        Me.ButtonHotfolder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonHotfolder.ImageKey = "(Keine)"
        Me.ButtonHotfolder.Location = New System.Drawing.Point(5, 25)
        Me.ButtonHotfolder.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonHotfolder.Name = "ButtonHotfolder"
        Me.ButtonHotfolder.Size = New System.Drawing.Size(90, 86)
        Me.ButtonHotfolder.TabIndex = 116
        Me.ButtonHotfolder.Text = "Hotfolder"
        Me.ButtonHotfolder.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonHotfolder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonHotfolder.UseVisualStyleBackColor = False
        '
        'TLP_Main
        '
        Me.TLP_Main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TLP_Main.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Main.BackColor = System.Drawing.Color.DimGray
        Me.TLP_Main.ColumnCount = 1
        Me.TLP_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TLP_Main.Controls.Add(Me.PanelExport, 0, 3)
        Me.TLP_Main.Controls.Add(Me.PanelSceye, 0, 1)
        Me.TLP_Main.Controls.Add(Me.PanelViewer, 0, 0)
        Me.TLP_Main.Controls.Add(Me.PanelScanMode, 0, 2)
        Me.TLP_Main.Location = New System.Drawing.Point(0, 0)
        Me.TLP_Main.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_Main.MaximumSize = New System.Drawing.Size(100, 2000)
        Me.TLP_Main.MinimumSize = New System.Drawing.Size(0, 500)
        Me.TLP_Main.Name = "TLP_Main"
        Me.TLP_Main.RowCount = 4
        Me.TLP_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TLP_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TLP_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TLP_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TLP_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLP_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLP_Main.Size = New System.Drawing.Size(100, 640)
        Me.TLP_Main.TabIndex = 4
        '
        'PanelExport
        '
        Me.PanelExport.BackColor = System.Drawing.Color.DimGray
        Me.PanelExport.Controls.Add(Me.ToggleButton1)
        Me.PanelExport.Controls.Add(Me.ProgressBarHotFolder)
        Me.PanelExport.Controls.Add(Me.ButtonHotfolder)
        Me.PanelExport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelExport.Location = New System.Drawing.Point(0, 480)
        Me.PanelExport.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelExport.Name = "PanelExport"
        Me.PanelExport.Size = New System.Drawing.Size(100, 160)
        Me.PanelExport.TabIndex = 16
        '
        'ToggleButton1
        '
        Me.ToggleButton1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ToggleButton1.BackColor = System.Drawing.Color.Transparent
        Me.ToggleButton1.BackgroundImage = CType(resources.GetObject("ToggleButton1.BackgroundImage"), System.Drawing.Image)
        Me.ToggleButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ToggleButton1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.ToggleButton1.FlatAppearance.BorderSize = 0
        Me.ToggleButton1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ToggleButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ToggleButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ToggleButton1.Font = New System.Drawing.Font("Tahoma", 9.01!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleButton1.ForeColor = System.Drawing.Color.White
        Me.ToggleButton1.Location = New System.Drawing.Point(25, 114)
        Me.ToggleButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.ToggleButton1.Name = "ToggleButton1"
        Me.ToggleButton1.Size = New System.Drawing.Size(48, 23)
        Me.ToggleButton1.TabIndex = 118
        Me.ToggleButton1.UseVisualStyleBackColor = False
        '
        'ProgressBarHotFolder
        '
        Me.ProgressBarHotFolder.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ProgressBarHotFolder.Location = New System.Drawing.Point(26, 142)
        Me.ProgressBarHotFolder.Name = "ProgressBarHotFolder"
        Me.ProgressBarHotFolder.Size = New System.Drawing.Size(46, 8)
        Me.ProgressBarHotFolder.Step = 2
        Me.ProgressBarHotFolder.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarHotFolder.TabIndex = 14
        Me.ProgressBarHotFolder.Visible = False
        '
        'PanelSceye
        '
        Me.PanelSceye.BackColor = System.Drawing.Color.DimGray
        Me.PanelSceye.Controls.Add(Me.TextBox4)
        Me.PanelSceye.Controls.Add(Me.Button_ScanModes)
        Me.PanelSceye.Controls.Add(Me.Button_SceyeSettings)
        Me.PanelSceye.Controls.Add(Me.Button_ManualScan)
        Me.PanelSceye.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSceye.Location = New System.Drawing.Point(0, 160)
        Me.PanelSceye.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelSceye.Name = "PanelSceye"
        Me.PanelSceye.Size = New System.Drawing.Size(100, 160)
        Me.PanelSceye.TabIndex = 17
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBox4.BackColor = System.Drawing.Color.DimGray
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.ForeColor = System.Drawing.Color.White
        Me.TextBox4.Location = New System.Drawing.Point(0, 18)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(100, 13)
        Me.TextBox4.TabIndex = 130
        Me.TextBox4.Text = "sceye"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_ScanModes
        '
        Me.Button_ScanModes.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Button_ScanModes.BackgroundImage = CType(resources.GetObject("Button_ScanModes.BackgroundImage"), System.Drawing.Image)
        Me.Button_ScanModes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_ScanModes.Enabled = False
        Me.Button_ScanModes.FlatAppearance.BorderSize = 0
        Me.Button_ScanModes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_ScanModes.ForeColor = System.Drawing.Color.White
        Me.Button_ScanModes.ImageKey = "(Keine)"
        Me.Button_ScanModes.Location = New System.Drawing.Point(70, 80)
        Me.Button_ScanModes.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_ScanModes.Name = "Button_ScanModes"
        Me.Button_ScanModes.Size = New System.Drawing.Size(30, 45)
        Me.Button_ScanModes.TabIndex = 129
        Me.Button_ScanModes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_ScanModes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_ScanModes.UseVisualStyleBackColor = False
        '
        'Button_SceyeSettings
        '
        Me.Button_SceyeSettings.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Button_SceyeSettings.BackgroundImage = CType(resources.GetObject("Button_SceyeSettings.BackgroundImage"), System.Drawing.Image)
        Me.Button_SceyeSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_SceyeSettings.Enabled = False
        Me.Button_SceyeSettings.FlatAppearance.BorderSize = 0
        Me.Button_SceyeSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_SceyeSettings.ForeColor = System.Drawing.Color.White
        Me.Button_SceyeSettings.Location = New System.Drawing.Point(70, 35)
        Me.Button_SceyeSettings.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_SceyeSettings.Name = "Button_SceyeSettings"
        Me.Button_SceyeSettings.Size = New System.Drawing.Size(30, 45)
        Me.Button_SceyeSettings.TabIndex = 128
        Me.Button_SceyeSettings.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_SceyeSettings.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_SceyeSettings.UseVisualStyleBackColor = False
        '
        'Button_ManualScan
        '
        Me.Button_ManualScan.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button_ManualScan.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button_ManualScan.BackgroundImage = CType(resources.GetObject("Button_ManualScan.BackgroundImage"), System.Drawing.Image)
        Me.Button_ManualScan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_ManualScan.FlatAppearance.BorderSize = 0
        Me.Button_ManualScan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_ManualScan.ForeColor = System.Drawing.Color.White
        Me.Button_ManualScan.Location = New System.Drawing.Point(0, 35)
        Me.Button_ManualScan.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_ManualScan.Name = "Button_ManualScan"
        Me.Button_ManualScan.Size = New System.Drawing.Size(70, 90)
        Me.Button_ManualScan.TabIndex = 11
        Me.Button_ManualScan.Text = "scan"
        Me.Button_ManualScan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_ManualScan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_ManualScan.UseVisualStyleBackColor = True
        '
        'PanelViewer
        '
        Me.PanelViewer.BackColor = System.Drawing.Color.DimGray
        Me.PanelViewer.Controls.Add(Me.ProgressBarImport)
        Me.PanelViewer.Controls.Add(Me.ButtonImport)
        Me.PanelViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelViewer.Location = New System.Drawing.Point(0, 0)
        Me.PanelViewer.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelViewer.Name = "PanelViewer"
        Me.PanelViewer.Size = New System.Drawing.Size(100, 160)
        Me.PanelViewer.TabIndex = 18
        '
        'ProgressBarImport
        '
        Me.ProgressBarImport.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ProgressBarImport.Location = New System.Drawing.Point(27, 92)
        Me.ProgressBarImport.Name = "ProgressBarImport"
        Me.ProgressBarImport.Size = New System.Drawing.Size(46, 8)
        Me.ProgressBarImport.Step = 2
        Me.ProgressBarImport.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarImport.TabIndex = 17
        Me.ProgressBarImport.Visible = False
        '
        'PanelScanMode
        '
        Me.PanelScanMode.BackColor = System.Drawing.Color.DimGray
        Me.PanelScanMode.Controls.Add(Me.TextBox2)
        Me.PanelScanMode.Controls.Add(Me.Button1)
        Me.PanelScanMode.Controls.Add(Me.ButtonTwainAcquire)
        Me.PanelScanMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelScanMode.Location = New System.Drawing.Point(0, 320)
        Me.PanelScanMode.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelScanMode.Name = "PanelScanMode"
        Me.PanelScanMode.Size = New System.Drawing.Size(100, 160)
        Me.PanelScanMode.TabIndex = 19
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBox2.BackColor = System.Drawing.Color.DimGray
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.ForeColor = System.Drawing.Color.White
        Me.TextBox2.Location = New System.Drawing.Point(0, 18)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 13)
        Me.TextBox2.TabIndex = 128
        Me.TextBox2.Text = "Twain"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(70, 35)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 90)
        Me.Button1.TabIndex = 127
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TLP_Config
        '
        Me.TLP_Config.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TLP_Config.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Config.ColumnCount = 1
        Me.TLP_Config.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_Config.Controls.Add(Me.PanelC7, 0, 6)
        Me.TLP_Config.Controls.Add(Me.PanelC6, 0, 5)
        Me.TLP_Config.Controls.Add(Me.PanelC5, 0, 4)
        Me.TLP_Config.Controls.Add(Me.PanelC4, 0, 3)
        Me.TLP_Config.Controls.Add(Me.PanelC3, 0, 2)
        Me.TLP_Config.Controls.Add(Me.PanelC2, 0, 1)
        Me.TLP_Config.Controls.Add(Me.PanelC1, 0, 0)
        Me.TLP_Config.Location = New System.Drawing.Point(600, 0)
        Me.TLP_Config.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_Config.Name = "TLP_Config"
        Me.TLP_Config.RowCount = 7
        Me.TLP_Config.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.15937!))
        Me.TLP_Config.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.15938!))
        Me.TLP_Config.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.15938!))
        Me.TLP_Config.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.15821!))
        Me.TLP_Config.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.68183!))
        Me.TLP_Config.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.68183!))
        Me.TLP_Config.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TLP_Config.Size = New System.Drawing.Size(100, 640)
        Me.TLP_Config.TabIndex = 5
        '
        'PanelC7
        '
        Me.PanelC7.BackColor = System.Drawing.Color.DimGray
        Me.PanelC7.Controls.Add(Me.ButtonExitConfig)
        Me.PanelC7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelC7.Location = New System.Drawing.Point(0, 588)
        Me.PanelC7.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelC7.Name = "PanelC7"
        Me.PanelC7.Size = New System.Drawing.Size(100, 52)
        Me.PanelC7.TabIndex = 6
        '
        'ButtonExitConfig
        '
        Me.ButtonExitConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonExitConfig.FlatAppearance.BorderSize = 0
        Me.ButtonExitConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonExitConfig.Image = CType(resources.GetObject("ButtonExitConfig.Image"), System.Drawing.Image)
        Me.ButtonExitConfig.Location = New System.Drawing.Point(0, 0)
        Me.ButtonExitConfig.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonExitConfig.Name = "ButtonExitConfig"
        Me.ButtonExitConfig.Size = New System.Drawing.Size(100, 50)
        Me.ButtonExitConfig.TabIndex = 123
        Me.ButtonExitConfig.UseVisualStyleBackColor = True
        '
        'PanelC6
        '
        Me.PanelC6.BackColor = System.Drawing.Color.DimGray
        Me.PanelC6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelC6.Location = New System.Drawing.Point(0, 508)
        Me.PanelC6.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelC6.Name = "PanelC6"
        Me.PanelC6.Size = New System.Drawing.Size(100, 80)
        Me.PanelC6.TabIndex = 5
        '
        'PanelC5
        '
        Me.PanelC5.BackColor = System.Drawing.Color.DimGray
        Me.PanelC5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelC5.Location = New System.Drawing.Point(0, 428)
        Me.PanelC5.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelC5.Name = "PanelC5"
        Me.PanelC5.Size = New System.Drawing.Size(100, 80)
        Me.PanelC5.TabIndex = 4
        '
        'PanelC4
        '
        Me.PanelC4.BackColor = System.Drawing.Color.DimGray
        Me.PanelC4.Controls.Add(Me.ButtonExportList)
        Me.PanelC4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelC4.Location = New System.Drawing.Point(0, 321)
        Me.PanelC4.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelC4.Name = "PanelC4"
        Me.PanelC4.Size = New System.Drawing.Size(100, 107)
        Me.PanelC4.TabIndex = 3
        '
        'ButtonExportList
        '
        Me.ButtonExportList.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonExportList.BackgroundImage = CType(resources.GetObject("ButtonExportList.BackgroundImage"), System.Drawing.Image)
        Me.ButtonExportList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonExportList.FlatAppearance.BorderSize = 0
        Me.ButtonExportList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonExportList.ForeColor = System.Drawing.Color.White
        Me.ButtonExportList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExportList.ImageKey = "(Keine)"
        Me.ButtonExportList.Location = New System.Drawing.Point(5, 15)
        Me.ButtonExportList.Name = "ButtonExportList"
        Me.ButtonExportList.Size = New System.Drawing.Size(90, 75)
        Me.ButtonExportList.TabIndex = 115
        Me.ButtonExportList.Text = "History"
        Me.ButtonExportList.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonExportList.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonExportList.UseVisualStyleBackColor = False
        '
        'PanelC3
        '
        Me.PanelC3.BackColor = System.Drawing.Color.DimGray
        Me.PanelC3.Controls.Add(Me.ButtonHelp)
        Me.PanelC3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelC3.Location = New System.Drawing.Point(0, 214)
        Me.PanelC3.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelC3.Name = "PanelC3"
        Me.PanelC3.Size = New System.Drawing.Size(100, 107)
        Me.PanelC3.TabIndex = 2
        '
        'ButtonHelp
        '
        Me.ButtonHelp.BackgroundImage = CType(resources.GetObject("ButtonHelp.BackgroundImage"), System.Drawing.Image)
        Me.ButtonHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonHelp.FlatAppearance.BorderSize = 0
        Me.ButtonHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonHelp.ForeColor = System.Drawing.Color.White
        Me.ButtonHelp.Location = New System.Drawing.Point(5, 15)
        Me.ButtonHelp.Name = "ButtonHelp"
        Me.ButtonHelp.Size = New System.Drawing.Size(90, 75)
        Me.ButtonHelp.TabIndex = 127
        Me.ButtonHelp.Text = "Help"
        Me.ButtonHelp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonHelp.UseVisualStyleBackColor = False
        '
        'PanelC2
        '
        Me.PanelC2.BackColor = System.Drawing.Color.DimGray
        Me.PanelC2.Controls.Add(Me.ButtonTutorial)
        Me.PanelC2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelC2.Location = New System.Drawing.Point(0, 107)
        Me.PanelC2.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelC2.Name = "PanelC2"
        Me.PanelC2.Size = New System.Drawing.Size(100, 107)
        Me.PanelC2.TabIndex = 1
        '
        'ButtonTutorial
        '
        Me.ButtonTutorial.BackgroundImage = CType(resources.GetObject("ButtonTutorial.BackgroundImage"), System.Drawing.Image)
        Me.ButtonTutorial.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonTutorial.FlatAppearance.BorderSize = 0
        Me.ButtonTutorial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTutorial.ForeColor = System.Drawing.Color.White
        Me.ButtonTutorial.Location = New System.Drawing.Point(5, 15)
        Me.ButtonTutorial.Name = "ButtonTutorial"
        Me.ButtonTutorial.Size = New System.Drawing.Size(90, 75)
        Me.ButtonTutorial.TabIndex = 127
        Me.ButtonTutorial.Text = "Tutorial"
        Me.ButtonTutorial.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonTutorial.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonTutorial.UseVisualStyleBackColor = False
        '
        'PanelC1
        '
        Me.PanelC1.BackColor = System.Drawing.Color.DimGray
        Me.PanelC1.Controls.Add(Me.ButtonConfig)
        Me.PanelC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelC1.Location = New System.Drawing.Point(0, 0)
        Me.PanelC1.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelC1.Name = "PanelC1"
        Me.PanelC1.Size = New System.Drawing.Size(100, 107)
        Me.PanelC1.TabIndex = 0
        '
        'ButtonConfig
        '
        Me.ButtonConfig.BackgroundImage = CType(resources.GetObject("ButtonConfig.BackgroundImage"), System.Drawing.Image)
        Me.ButtonConfig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonConfig.FlatAppearance.BorderSize = 0
        Me.ButtonConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonConfig.ForeColor = System.Drawing.Color.White
        Me.ButtonConfig.Location = New System.Drawing.Point(5, 15)
        Me.ButtonConfig.Name = "ButtonConfig"
        Me.ButtonConfig.Size = New System.Drawing.Size(90, 75)
        Me.ButtonConfig.TabIndex = 126
        Me.ButtonConfig.Text = "Settings"
        Me.ButtonConfig.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonConfig.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonConfig.UseVisualStyleBackColor = False
        '
        'TLP_Sceye
        '
        Me.TLP_Sceye.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TLP_Sceye.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Sceye.ColumnCount = 1
        Me.TLP_Sceye.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_Sceye.Controls.Add(Me.PanelS7, 0, 5)
        Me.TLP_Sceye.Controls.Add(Me.PanelS4, 0, 4)
        Me.TLP_Sceye.Controls.Add(Me.PanelS3, 0, 3)
        Me.TLP_Sceye.Controls.Add(Me.PanelS2, 0, 1)
        Me.TLP_Sceye.Controls.Add(Me.PanelS1, 0, 0)
        Me.TLP_Sceye.Controls.Add(Me.PanelS8, 0, 2)
        Me.TLP_Sceye.Location = New System.Drawing.Point(240, 0)
        Me.TLP_Sceye.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_Sceye.Name = "TLP_Sceye"
        Me.TLP_Sceye.RowCount = 6
        Me.TLP_Sceye.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TLP_Sceye.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TLP_Sceye.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TLP_Sceye.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TLP_Sceye.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TLP_Sceye.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TLP_Sceye.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLP_Sceye.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLP_Sceye.Size = New System.Drawing.Size(100, 640)
        Me.TLP_Sceye.TabIndex = 6
        '
        'PanelS7
        '
        Me.PanelS7.BackColor = System.Drawing.Color.DimGray
        Me.PanelS7.Controls.Add(Me.ButtonExitSceye)
        Me.PanelS7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelS7.Location = New System.Drawing.Point(0, 590)
        Me.PanelS7.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelS7.Name = "PanelS7"
        Me.PanelS7.Size = New System.Drawing.Size(100, 50)
        Me.PanelS7.TabIndex = 6
        '
        'ButtonExitSceye
        '
        Me.ButtonExitSceye.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonExitSceye.FlatAppearance.BorderSize = 0
        Me.ButtonExitSceye.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonExitSceye.Image = CType(resources.GetObject("ButtonExitSceye.Image"), System.Drawing.Image)
        Me.ButtonExitSceye.Location = New System.Drawing.Point(0, -2)
        Me.ButtonExitSceye.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonExitSceye.Name = "ButtonExitSceye"
        Me.ButtonExitSceye.Size = New System.Drawing.Size(100, 50)
        Me.ButtonExitSceye.TabIndex = 123
        Me.ButtonExitSceye.UseVisualStyleBackColor = True
        '
        'PanelS4
        '
        Me.PanelS4.BackColor = System.Drawing.Color.DimGray
        Me.PanelS4.Controls.Add(Me.ButtonTimescan)
        Me.PanelS4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelS4.Location = New System.Drawing.Point(0, 472)
        Me.PanelS4.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelS4.Name = "PanelS4"
        Me.PanelS4.Size = New System.Drawing.Size(100, 118)
        Me.PanelS4.TabIndex = 3
        '
        'ButtonTimescan
        '
        Me.ButtonTimescan.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonTimescan.BackgroundImage = CType(resources.GetObject("ButtonTimescan.BackgroundImage"), System.Drawing.Image)
        Me.ButtonTimescan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonTimescan.FlatAppearance.BorderSize = 0
        Me.ButtonTimescan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTimescan.ForeColor = System.Drawing.Color.White
        Me.ButtonTimescan.ImageKey = "(Keine)"
        Me.ButtonTimescan.Location = New System.Drawing.Point(5, 14)
        Me.ButtonTimescan.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonTimescan.Name = "ButtonTimescan"
        Me.ButtonTimescan.Size = New System.Drawing.Size(90, 90)
        Me.ButtonTimescan.TabIndex = 118
        Me.ButtonTimescan.Text = "Self Timer"
        Me.ButtonTimescan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonTimescan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonTimescan.UseVisualStyleBackColor = False
        Me.ButtonTimescan.Visible = False
        '
        'PanelS3
        '
        Me.PanelS3.BackColor = System.Drawing.Color.DimGray
        Me.PanelS3.Controls.Add(Me.ButtonMultiscan)
        Me.PanelS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelS3.Location = New System.Drawing.Point(0, 354)
        Me.PanelS3.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelS3.Name = "PanelS3"
        Me.PanelS3.Size = New System.Drawing.Size(100, 118)
        Me.PanelS3.TabIndex = 2
        '
        'ButtonMultiscan
        '
        Me.ButtonMultiscan.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonMultiscan.BackgroundImage = CType(resources.GetObject("ButtonMultiscan.BackgroundImage"), System.Drawing.Image)
        Me.ButtonMultiscan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonMultiscan.FlatAppearance.BorderSize = 0
        Me.ButtonMultiscan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMultiscan.ForeColor = System.Drawing.Color.White
        Me.ButtonMultiscan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonMultiscan.ImageKey = "(Keine)"
        Me.ButtonMultiscan.Location = New System.Drawing.Point(5, 14)
        Me.ButtonMultiscan.Name = "ButtonMultiscan"
        Me.ButtonMultiscan.Size = New System.Drawing.Size(90, 90)
        Me.ButtonMultiscan.TabIndex = 116
        Me.ButtonMultiscan.Text = "Multiscan"
        Me.ButtonMultiscan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonMultiscan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonMultiscan.UseVisualStyleBackColor = False
        '
        'PanelS2
        '
        Me.PanelS2.BackColor = System.Drawing.Color.DimGray
        Me.PanelS2.Controls.Add(Me.ButtonAutoscan)
        Me.PanelS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelS2.Location = New System.Drawing.Point(0, 118)
        Me.PanelS2.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelS2.Name = "PanelS2"
        Me.PanelS2.Size = New System.Drawing.Size(100, 118)
        Me.PanelS2.TabIndex = 1
        '
        'ButtonAutoscan
        '
        Me.ButtonAutoscan.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonAutoscan.BackgroundImage = CType(resources.GetObject("ButtonAutoscan.BackgroundImage"), System.Drawing.Image)
        Me.ButtonAutoscan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonAutoscan.FlatAppearance.BorderSize = 0
        Me.ButtonAutoscan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAutoscan.ForeColor = System.Drawing.Color.White
        Me.ButtonAutoscan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonAutoscan.ImageKey = "(Keine)"
        Me.ButtonAutoscan.Location = New System.Drawing.Point(5, 14)
        Me.ButtonAutoscan.Name = "ButtonAutoscan"
        Me.ButtonAutoscan.Size = New System.Drawing.Size(90, 90)
        Me.ButtonAutoscan.TabIndex = 112
        Me.ButtonAutoscan.Text = "Autoscan"
        Me.ButtonAutoscan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonAutoscan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonAutoscan.UseVisualStyleBackColor = False
        '
        'PanelS1
        '
        Me.PanelS1.BackColor = System.Drawing.Color.DimGray
        Me.PanelS1.Controls.Add(Me.ButtonManualScan)
        Me.PanelS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelS1.Location = New System.Drawing.Point(0, 0)
        Me.PanelS1.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelS1.Name = "PanelS1"
        Me.PanelS1.Size = New System.Drawing.Size(100, 118)
        Me.PanelS1.TabIndex = 0
        '
        'ButtonManualScan
        '
        Me.ButtonManualScan.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonManualScan.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonManualScan.BackgroundImage = CType(resources.GetObject("ButtonManualScan.BackgroundImage"), System.Drawing.Image)
        Me.ButtonManualScan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonManualScan.FlatAppearance.BorderSize = 0
        Me.ButtonManualScan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonManualScan.ForeColor = System.Drawing.Color.White
        Me.ButtonManualScan.Location = New System.Drawing.Point(5, 14)
        Me.ButtonManualScan.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonManualScan.MaximumSize = New System.Drawing.Size(90, 90)
        Me.ButtonManualScan.MinimumSize = New System.Drawing.Size(50, 20)
        Me.ButtonManualScan.Name = "ButtonManualScan"
        Me.ButtonManualScan.Size = New System.Drawing.Size(90, 75)
        Me.ButtonManualScan.TabIndex = 124
        Me.ButtonManualScan.Text = "Manual"
        Me.ButtonManualScan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonManualScan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonManualScan.UseVisualStyleBackColor = True
        '
        'PanelS8
        '
        Me.PanelS8.BackColor = System.Drawing.Color.DimGray
        Me.PanelS8.Controls.Add(Me.ButtonBookmode)
        Me.PanelS8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelS8.Location = New System.Drawing.Point(0, 236)
        Me.PanelS8.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelS8.Name = "PanelS8"
        Me.PanelS8.Size = New System.Drawing.Size(100, 118)
        Me.PanelS8.TabIndex = 7
        '
        'ButtonBookmode
        '
        Me.ButtonBookmode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonBookmode.BackgroundImage = CType(resources.GetObject("ButtonBookmode.BackgroundImage"), System.Drawing.Image)
        Me.ButtonBookmode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonBookmode.FlatAppearance.BorderSize = 0
        Me.ButtonBookmode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBookmode.ForeColor = System.Drawing.Color.White
        Me.ButtonBookmode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonBookmode.ImageKey = "(Keine)"
        Me.ButtonBookmode.Location = New System.Drawing.Point(5, 14)
        Me.ButtonBookmode.Name = "ButtonBookmode"
        Me.ButtonBookmode.Size = New System.Drawing.Size(90, 90)
        Me.ButtonBookmode.TabIndex = 113
        Me.ButtonBookmode.Text = "Bookmode"
        Me.ButtonBookmode.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonBookmode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonBookmode.UseVisualStyleBackColor = False
        '
        'TLP_SceyeSettings
        '
        Me.TLP_SceyeSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TLP_SceyeSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_SceyeSettings.ColumnCount = 1
        Me.TLP_SceyeSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_SceyeSettings.Controls.Add(Me.PanelE7, 0, 6)
        Me.TLP_SceyeSettings.Controls.Add(Me.PanelE6, 0, 5)
        Me.TLP_SceyeSettings.Controls.Add(Me.PanelE5, 0, 4)
        Me.TLP_SceyeSettings.Controls.Add(Me.PanelE4, 0, 3)
        Me.TLP_SceyeSettings.Controls.Add(Me.PanelE3, 0, 2)
        Me.TLP_SceyeSettings.Controls.Add(Me.PanelE2, 0, 1)
        Me.TLP_SceyeSettings.Controls.Add(Me.PanelE1, 0, 0)
        Me.TLP_SceyeSettings.Location = New System.Drawing.Point(120, 0)
        Me.TLP_SceyeSettings.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_SceyeSettings.Name = "TLP_SceyeSettings"
        Me.TLP_SceyeSettings.RowCount = 7
        Me.TLP_SceyeSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.07543!))
        Me.TLP_SceyeSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.38242!))
        Me.TLP_SceyeSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.38457!))
        Me.TLP_SceyeSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.38456!))
        Me.TLP_SceyeSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.38456!))
        Me.TLP_SceyeSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.38846!))
        Me.TLP_SceyeSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TLP_SceyeSettings.Size = New System.Drawing.Size(100, 640)
        Me.TLP_SceyeSettings.TabIndex = 7
        '
        'PanelE7
        '
        Me.PanelE7.BackColor = System.Drawing.Color.DimGray
        Me.PanelE7.Controls.Add(Me.ButtonExitSceyeSettings)
        Me.PanelE7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelE7.Location = New System.Drawing.Point(0, 586)
        Me.PanelE7.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelE7.Name = "PanelE7"
        Me.PanelE7.Size = New System.Drawing.Size(100, 54)
        Me.PanelE7.TabIndex = 6
        '
        'ButtonExitSceyeSettings
        '
        Me.ButtonExitSceyeSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonExitSceyeSettings.FlatAppearance.BorderSize = 0
        Me.ButtonExitSceyeSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonExitSceyeSettings.Image = CType(resources.GetObject("ButtonExitSceyeSettings.Image"), System.Drawing.Image)
        Me.ButtonExitSceyeSettings.Location = New System.Drawing.Point(0, 2)
        Me.ButtonExitSceyeSettings.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonExitSceyeSettings.Name = "ButtonExitSceyeSettings"
        Me.ButtonExitSceyeSettings.Size = New System.Drawing.Size(100, 50)
        Me.ButtonExitSceyeSettings.TabIndex = 123
        Me.ButtonExitSceyeSettings.UseVisualStyleBackColor = True
        '
        'PanelE6
        '
        Me.PanelE6.BackColor = System.Drawing.Color.DimGray
        Me.PanelE6.Controls.Add(Me.Label24)
        Me.PanelE6.Controls.Add(Me.ButtonA3Right)
        Me.PanelE6.Controls.Add(Me.ButtonA3Left)
        Me.PanelE6.Controls.Add(Me.ButtonA3Quer)
        Me.PanelE6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelE6.Location = New System.Drawing.Point(0, 496)
        Me.PanelE6.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelE6.Name = "PanelE6"
        Me.PanelE6.Size = New System.Drawing.Size(100, 90)
        Me.PanelE6.TabIndex = 5
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(12, 69)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(74, 13)
        Me.Label24.TabIndex = 128
        Me.Label24.Text = "A3-Orientation"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ButtonA3Right
        '
        Me.ButtonA3Right.BackgroundImage = CType(resources.GetObject("ButtonA3Right.BackgroundImage"), System.Drawing.Image)
        Me.ButtonA3Right.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonA3Right.FlatAppearance.BorderSize = 0
        Me.ButtonA3Right.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonA3Right.ForeColor = System.Drawing.Color.White
        Me.ButtonA3Right.ImageKey = "(Keine)"
        Me.ButtonA3Right.Location = New System.Drawing.Point(67, 18)
        Me.ButtonA3Right.Name = "ButtonA3Right"
        Me.ButtonA3Right.Size = New System.Drawing.Size(32, 48)
        Me.ButtonA3Right.TabIndex = 107
        Me.ButtonA3Right.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonA3Right.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonA3Right.UseVisualStyleBackColor = False
        '
        'ButtonA3Left
        '
        Me.ButtonA3Left.BackgroundImage = CType(resources.GetObject("ButtonA3Left.BackgroundImage"), System.Drawing.Image)
        Me.ButtonA3Left.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonA3Left.FlatAppearance.BorderSize = 0
        Me.ButtonA3Left.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonA3Left.ForeColor = System.Drawing.Color.White
        Me.ButtonA3Left.ImageKey = "(Keine)"
        Me.ButtonA3Left.Location = New System.Drawing.Point(1, 18)
        Me.ButtonA3Left.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonA3Left.Name = "ButtonA3Left"
        Me.ButtonA3Left.Size = New System.Drawing.Size(32, 48)
        Me.ButtonA3Left.TabIndex = 106
        Me.ButtonA3Left.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonA3Left.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonA3Left.UseVisualStyleBackColor = False
        '
        'ButtonA3Quer
        '
        Me.ButtonA3Quer.BackgroundImage = CType(resources.GetObject("ButtonA3Quer.BackgroundImage"), System.Drawing.Image)
        Me.ButtonA3Quer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonA3Quer.FlatAppearance.BorderSize = 0
        Me.ButtonA3Quer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonA3Quer.ForeColor = System.Drawing.Color.White
        Me.ButtonA3Quer.ImageKey = "(Keine)"
        Me.ButtonA3Quer.Location = New System.Drawing.Point(34, 18)
        Me.ButtonA3Quer.Name = "ButtonA3Quer"
        Me.ButtonA3Quer.Size = New System.Drawing.Size(32, 48)
        Me.ButtonA3Quer.TabIndex = 105
        Me.ButtonA3Quer.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonA3Quer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonA3Quer.UseVisualStyleBackColor = False
        '
        'PanelE5
        '
        Me.PanelE5.BackColor = System.Drawing.Color.DimGray
        Me.PanelE5.Controls.Add(Me.Label23)
        Me.PanelE5.Controls.Add(Me.Label22)
        Me.PanelE5.Controls.Add(Me.ButtonLight)
        Me.PanelE5.Controls.Add(Me.ButtonLaser)
        Me.PanelE5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelE5.Location = New System.Drawing.Point(0, 406)
        Me.PanelE5.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelE5.Name = "PanelE5"
        Me.PanelE5.Size = New System.Drawing.Size(100, 90)
        Me.PanelE5.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(60, 63)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(30, 13)
        Me.Label23.TabIndex = 129
        Me.Label23.Text = "Light"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(10, 63)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(33, 13)
        Me.Label22.TabIndex = 128
        Me.Label22.Text = "Laser"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ButtonLight
        '
        Me.ButtonLight.BackgroundImage = CType(resources.GetObject("ButtonLight.BackgroundImage"), System.Drawing.Image)
        Me.ButtonLight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonLight.FlatAppearance.BorderSize = 0
        Me.ButtonLight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLight.ForeColor = System.Drawing.Color.White
        Me.ButtonLight.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonLight.ImageKey = "(Keine)"
        Me.ButtonLight.Location = New System.Drawing.Point(50, 15)
        Me.ButtonLight.Name = "ButtonLight"
        Me.ButtonLight.Size = New System.Drawing.Size(47, 43)
        Me.ButtonLight.TabIndex = 120
        Me.ButtonLight.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonLight.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonLight.UseVisualStyleBackColor = True
        '
        'ButtonLaser
        '
        Me.ButtonLaser.BackgroundImage = CType(resources.GetObject("ButtonLaser.BackgroundImage"), System.Drawing.Image)
        Me.ButtonLaser.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonLaser.FlatAppearance.BorderSize = 0
        Me.ButtonLaser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLaser.ForeColor = System.Drawing.Color.White
        Me.ButtonLaser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonLaser.ImageKey = "(Keine)"
        Me.ButtonLaser.Location = New System.Drawing.Point(2, 15)
        Me.ButtonLaser.Name = "ButtonLaser"
        Me.ButtonLaser.Size = New System.Drawing.Size(44, 43)
        Me.ButtonLaser.TabIndex = 119
        Me.ButtonLaser.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonLaser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonLaser.UseVisualStyleBackColor = False
        '
        'PanelE4
        '
        Me.PanelE4.BackColor = System.Drawing.Color.DimGray
        Me.PanelE4.Controls.Add(Me.Label25)
        Me.PanelE4.Controls.Add(Me.Label21)
        Me.PanelE4.Controls.Add(Me.ButtonBrightnessContrast)
        Me.PanelE4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelE4.Location = New System.Drawing.Point(0, 316)
        Me.PanelE4.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelE4.Name = "PanelE4"
        Me.PanelE4.Size = New System.Drawing.Size(100, 90)
        Me.PanelE4.TabIndex = 3
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(19, 77)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 13)
        Me.Label25.TabIndex = 129
        Me.Label25.Text = "Brightness"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(19, 62)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 13)
        Me.Label21.TabIndex = 128
        Me.Label21.Text = "Contrast &&"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ButtonBrightnessContrast
        '
        Me.ButtonBrightnessContrast.BackgroundImage = CType(resources.GetObject("ButtonBrightnessContrast.BackgroundImage"), System.Drawing.Image)
        Me.ButtonBrightnessContrast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonBrightnessContrast.FlatAppearance.BorderSize = 0
        Me.ButtonBrightnessContrast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBrightnessContrast.ForeColor = System.Drawing.Color.White
        Me.ButtonBrightnessContrast.ImageKey = "(Keine)"
        Me.ButtonBrightnessContrast.Location = New System.Drawing.Point(0, 0)
        Me.ButtonBrightnessContrast.Name = "ButtonBrightnessContrast"
        Me.ButtonBrightnessContrast.Size = New System.Drawing.Size(100, 63)
        Me.ButtonBrightnessContrast.TabIndex = 114
        Me.ButtonBrightnessContrast.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonBrightnessContrast.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonBrightnessContrast.UseVisualStyleBackColor = False
        '
        'PanelE3
        '
        Me.PanelE3.BackColor = System.Drawing.Color.DimGray
        Me.PanelE3.Controls.Add(Me.Label20)
        Me.PanelE3.Controls.Add(Me.ButtonTextfilter)
        Me.PanelE3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelE3.Location = New System.Drawing.Point(0, 226)
        Me.PanelE3.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelE3.Name = "PanelE3"
        Me.PanelE3.Size = New System.Drawing.Size(100, 90)
        Me.PanelE3.TabIndex = 2
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(26, 68)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 13)
        Me.Label20.TabIndex = 128
        Me.Label20.Text = "Textfilter"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ButtonTextfilter
        '
        Me.ButtonTextfilter.BackgroundImage = CType(resources.GetObject("ButtonTextfilter.BackgroundImage"), System.Drawing.Image)
        Me.ButtonTextfilter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonTextfilter.FlatAppearance.BorderSize = 0
        Me.ButtonTextfilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTextfilter.ForeColor = System.Drawing.Color.White
        Me.ButtonTextfilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonTextfilter.ImageKey = "(Keine)"
        Me.ButtonTextfilter.Location = New System.Drawing.Point(5, 14)
        Me.ButtonTextfilter.Name = "ButtonTextfilter"
        Me.ButtonTextfilter.Size = New System.Drawing.Size(90, 50)
        Me.ButtonTextfilter.TabIndex = 117
        Me.ButtonTextfilter.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonTextfilter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonTextfilter.UseVisualStyleBackColor = False
        '
        'PanelE2
        '
        Me.PanelE2.BackColor = System.Drawing.Color.DimGray
        Me.PanelE2.Controls.Add(Me.Label19)
        Me.PanelE2.Controls.Add(Me.ButtonIntelliCrop)
        Me.PanelE2.Controls.Add(Me.ButtonAutoCrop)
        Me.PanelE2.Controls.Add(Me.ButtonNoCrop)
        Me.PanelE2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelE2.Location = New System.Drawing.Point(0, 136)
        Me.PanelE2.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelE2.Name = "PanelE2"
        Me.PanelE2.Size = New System.Drawing.Size(100, 90)
        Me.PanelE2.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(22, 69)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, 13)
        Me.Label19.TabIndex = 128
        Me.Label19.Text = "Auto-Crop"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ButtonIntelliCrop
        '
        Me.ButtonIntelliCrop.BackgroundImage = CType(resources.GetObject("ButtonIntelliCrop.BackgroundImage"), System.Drawing.Image)
        Me.ButtonIntelliCrop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonIntelliCrop.FlatAppearance.BorderSize = 0
        Me.ButtonIntelliCrop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonIntelliCrop.ForeColor = System.Drawing.Color.White
        Me.ButtonIntelliCrop.ImageKey = "(Keine)"
        Me.ButtonIntelliCrop.Location = New System.Drawing.Point(67, 18)
        Me.ButtonIntelliCrop.Name = "ButtonIntelliCrop"
        Me.ButtonIntelliCrop.Size = New System.Drawing.Size(32, 48)
        Me.ButtonIntelliCrop.TabIndex = 115
        Me.ButtonIntelliCrop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonIntelliCrop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonIntelliCrop.UseVisualStyleBackColor = False
        '
        'ButtonAutoCrop
        '
        Me.ButtonAutoCrop.BackgroundImage = CType(resources.GetObject("ButtonAutoCrop.BackgroundImage"), System.Drawing.Image)
        Me.ButtonAutoCrop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonAutoCrop.FlatAppearance.BorderSize = 0
        Me.ButtonAutoCrop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAutoCrop.ForeColor = System.Drawing.Color.White
        Me.ButtonAutoCrop.ImageKey = "(Keine)"
        Me.ButtonAutoCrop.Location = New System.Drawing.Point(34, 18)
        Me.ButtonAutoCrop.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonAutoCrop.Name = "ButtonAutoCrop"
        Me.ButtonAutoCrop.Size = New System.Drawing.Size(32, 48)
        Me.ButtonAutoCrop.TabIndex = 114
        Me.ButtonAutoCrop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonAutoCrop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonAutoCrop.UseVisualStyleBackColor = False
        '
        'ButtonNoCrop
        '
        Me.ButtonNoCrop.BackgroundImage = CType(resources.GetObject("ButtonNoCrop.BackgroundImage"), System.Drawing.Image)
        Me.ButtonNoCrop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonNoCrop.FlatAppearance.BorderSize = 2
        Me.ButtonNoCrop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNoCrop.ForeColor = System.Drawing.Color.White
        Me.ButtonNoCrop.ImageKey = "(Keine)"
        Me.ButtonNoCrop.Location = New System.Drawing.Point(1, 18)
        Me.ButtonNoCrop.Name = "ButtonNoCrop"
        Me.ButtonNoCrop.Size = New System.Drawing.Size(32, 48)
        Me.ButtonNoCrop.TabIndex = 113
        Me.ButtonNoCrop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonNoCrop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonNoCrop.UseVisualStyleBackColor = False
        '
        'PanelE1
        '
        Me.PanelE1.BackColor = System.Drawing.Color.DimGray
        Me.PanelE1.Controls.Add(Me.ButtonDPI)
        Me.PanelE1.Controls.Add(Me.Label18)
        Me.PanelE1.Controls.Add(Me.Label17)
        Me.PanelE1.Controls.Add(Me.ButtonBW)
        Me.PanelE1.Controls.Add(Me.ButtonGrey)
        Me.PanelE1.Controls.Add(Me.ButtonColour)
        Me.PanelE1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelE1.Location = New System.Drawing.Point(0, 0)
        Me.PanelE1.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelE1.Name = "PanelE1"
        Me.PanelE1.Size = New System.Drawing.Size(100, 136)
        Me.PanelE1.TabIndex = 0
        '
        'ButtonDPI
        '
        Me.ButtonDPI.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonDPI.BackgroundImage = CType(resources.GetObject("ButtonDPI.BackgroundImage"), System.Drawing.Image)
        Me.ButtonDPI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonDPI.FlatAppearance.BorderSize = 0
        Me.ButtonDPI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDPI.ForeColor = System.Drawing.Color.White
        Me.ButtonDPI.ImageKey = "(Keine)"
        Me.ButtonDPI.Location = New System.Drawing.Point(0, 74)
        Me.ButtonDPI.Name = "ButtonDPI"
        Me.ButtonDPI.Size = New System.Drawing.Size(100, 50)
        Me.ButtonDPI.TabIndex = 128
        Me.ButtonDPI.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonDPI.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(19, 122)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 13)
        Me.Label18.TabIndex = 130
        Me.Label18.Text = "Resolution"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(21, 53)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 13)
        Me.Label17.TabIndex = 129
        Me.Label17.Text = "Colormode"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ButtonBW
        '
        Me.ButtonBW.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonBW.BackgroundImage = CType(resources.GetObject("ButtonBW.BackgroundImage"), System.Drawing.Image)
        Me.ButtonBW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonBW.FlatAppearance.BorderSize = 2
        Me.ButtonBW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBW.ForeColor = System.Drawing.Color.White
        Me.ButtonBW.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonBW.ImageKey = "(Keine)"
        Me.ButtonBW.Location = New System.Drawing.Point(65, 3)
        Me.ButtonBW.Name = "ButtonBW"
        Me.ButtonBW.Size = New System.Drawing.Size(30, 50)
        Me.ButtonBW.TabIndex = 127
        Me.ButtonBW.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonBW.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonBW.UseVisualStyleBackColor = False
        '
        'ButtonGrey
        '
        Me.ButtonGrey.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonGrey.BackgroundImage = CType(resources.GetObject("ButtonGrey.BackgroundImage"), System.Drawing.Image)
        Me.ButtonGrey.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonGrey.FlatAppearance.BorderSize = 0
        Me.ButtonGrey.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGrey.ForeColor = System.Drawing.Color.White
        Me.ButtonGrey.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrey.ImageKey = "(Keine)"
        Me.ButtonGrey.Location = New System.Drawing.Point(35, 3)
        Me.ButtonGrey.Name = "ButtonGrey"
        Me.ButtonGrey.Size = New System.Drawing.Size(30, 50)
        Me.ButtonGrey.TabIndex = 126
        Me.ButtonGrey.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonGrey.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonGrey.UseVisualStyleBackColor = False
        '
        'ButtonColour
        '
        Me.ButtonColour.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonColour.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonColour.BackgroundImage = CType(resources.GetObject("ButtonColour.BackgroundImage"), System.Drawing.Image)
        Me.ButtonColour.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonColour.FlatAppearance.BorderSize = 0
        Me.ButtonColour.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColour.ForeColor = System.Drawing.Color.White
        Me.ButtonColour.ImageKey = "(Keine)"
        Me.ButtonColour.Location = New System.Drawing.Point(5, 3)
        Me.ButtonColour.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonColour.Name = "ButtonColour"
        Me.ButtonColour.Size = New System.Drawing.Size(30, 50)
        Me.ButtonColour.TabIndex = 125
        Me.ButtonColour.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonColour.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonColour.UseVisualStyleBackColor = False
        '
        'TLP_Export
        '
        Me.TLP_Export.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TLP_Export.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Export.ColumnCount = 1
        Me.TLP_Export.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_Export.Controls.Add(Me.PanelX7, 0, 6)
        Me.TLP_Export.Controls.Add(Me.PanelX6, 0, 5)
        Me.TLP_Export.Controls.Add(Me.PanelX5, 0, 4)
        Me.TLP_Export.Controls.Add(Me.PanelX4, 0, 3)
        Me.TLP_Export.Controls.Add(Me.PanelX3, 0, 2)
        Me.TLP_Export.Controls.Add(Me.PanelX2, 0, 1)
        Me.TLP_Export.Controls.Add(Me.PanelX1, 0, 0)
        Me.TLP_Export.Location = New System.Drawing.Point(720, 0)
        Me.TLP_Export.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_Export.Name = "TLP_Export"
        Me.TLP_Export.RowCount = 7
        Me.TLP_Export.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_Export.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_Export.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_Export.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_Export.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_Export.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_Export.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TLP_Export.Size = New System.Drawing.Size(100, 640)
        Me.TLP_Export.TabIndex = 8
        '
        'PanelX7
        '
        Me.PanelX7.BackColor = System.Drawing.Color.DimGray
        Me.PanelX7.Controls.Add(Me.ButtonExitExport)
        Me.PanelX7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelX7.Location = New System.Drawing.Point(0, 588)
        Me.PanelX7.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelX7.Name = "PanelX7"
        Me.PanelX7.Size = New System.Drawing.Size(100, 52)
        Me.PanelX7.TabIndex = 6
        '
        'ButtonExitExport
        '
        Me.ButtonExitExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonExitExport.FlatAppearance.BorderSize = 0
        Me.ButtonExitExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonExitExport.Image = CType(resources.GetObject("ButtonExitExport.Image"), System.Drawing.Image)
        Me.ButtonExitExport.Location = New System.Drawing.Point(0, 0)
        Me.ButtonExitExport.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonExitExport.Name = "ButtonExitExport"
        Me.ButtonExitExport.Size = New System.Drawing.Size(100, 50)
        Me.ButtonExitExport.TabIndex = 123
        Me.ButtonExitExport.UseVisualStyleBackColor = True
        '
        'PanelX6
        '
        Me.PanelX6.BackColor = System.Drawing.Color.DimGray
        Me.PanelX6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelX6.Location = New System.Drawing.Point(0, 490)
        Me.PanelX6.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelX6.Name = "PanelX6"
        Me.PanelX6.Size = New System.Drawing.Size(100, 98)
        Me.PanelX6.TabIndex = 5
        '
        'PanelX5
        '
        Me.PanelX5.BackColor = System.Drawing.Color.DimGray
        Me.PanelX5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelX5.Location = New System.Drawing.Point(0, 392)
        Me.PanelX5.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelX5.Name = "PanelX5"
        Me.PanelX5.Size = New System.Drawing.Size(100, 98)
        Me.PanelX5.TabIndex = 4
        '
        'PanelX4
        '
        Me.PanelX4.BackColor = System.Drawing.Color.DimGray
        Me.PanelX4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelX4.Location = New System.Drawing.Point(0, 294)
        Me.PanelX4.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelX4.Name = "PanelX4"
        Me.PanelX4.Size = New System.Drawing.Size(100, 98)
        Me.PanelX4.TabIndex = 3
        '
        'PanelX3
        '
        Me.PanelX3.BackColor = System.Drawing.Color.DimGray
        Me.PanelX3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelX3.Location = New System.Drawing.Point(0, 196)
        Me.PanelX3.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelX3.Name = "PanelX3"
        Me.PanelX3.Size = New System.Drawing.Size(100, 98)
        Me.PanelX3.TabIndex = 2
        '
        'PanelX2
        '
        Me.PanelX2.BackColor = System.Drawing.Color.DimGray
        Me.PanelX2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelX2.Location = New System.Drawing.Point(0, 98)
        Me.PanelX2.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelX2.Name = "PanelX2"
        Me.PanelX2.Size = New System.Drawing.Size(100, 98)
        Me.PanelX2.TabIndex = 1
        '
        'PanelX1
        '
        Me.PanelX1.BackColor = System.Drawing.Color.DimGray
        Me.PanelX1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelX1.Location = New System.Drawing.Point(0, 0)
        Me.PanelX1.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelX1.Name = "PanelX1"
        Me.PanelX1.Size = New System.Drawing.Size(100, 98)
        Me.PanelX1.TabIndex = 0
        '
        'TLP_ContrastBrightness
        '
        Me.TLP_ContrastBrightness.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TLP_ContrastBrightness.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_ContrastBrightness.ColumnCount = 1
        Me.TLP_ContrastBrightness.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_ContrastBrightness.Controls.Add(Me.PanelB1, 0, 3)
        Me.TLP_ContrastBrightness.Controls.Add(Me.PanelB2, 0, 2)
        Me.TLP_ContrastBrightness.Controls.Add(Me.PanelB3, 0, 1)
        Me.TLP_ContrastBrightness.Controls.Add(Me.PanelB7, 0, 0)
        Me.TLP_ContrastBrightness.Location = New System.Drawing.Point(360, 0)
        Me.TLP_ContrastBrightness.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_ContrastBrightness.Name = "TLP_ContrastBrightness"
        Me.TLP_ContrastBrightness.RowCount = 4
        Me.TLP_ContrastBrightness.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TLP_ContrastBrightness.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_ContrastBrightness.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
        Me.TLP_ContrastBrightness.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TLP_ContrastBrightness.Size = New System.Drawing.Size(100, 640)
        Me.TLP_ContrastBrightness.TabIndex = 9
        '
        'PanelB1
        '
        Me.PanelB1.BackColor = System.Drawing.Color.DimGray
        Me.PanelB1.Controls.Add(Me.ButtonExitContrast)
        Me.PanelB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelB1.Location = New System.Drawing.Point(0, 590)
        Me.PanelB1.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelB1.Name = "PanelB1"
        Me.PanelB1.Size = New System.Drawing.Size(100, 50)
        Me.PanelB1.TabIndex = 6
        '
        'ButtonExitContrast
        '
        Me.ButtonExitContrast.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonExitContrast.FlatAppearance.BorderSize = 0
        Me.ButtonExitContrast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonExitContrast.Image = CType(resources.GetObject("ButtonExitContrast.Image"), System.Drawing.Image)
        Me.ButtonExitContrast.Location = New System.Drawing.Point(0, -2)
        Me.ButtonExitContrast.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonExitContrast.Name = "ButtonExitContrast"
        Me.ButtonExitContrast.Size = New System.Drawing.Size(100, 50)
        Me.ButtonExitContrast.TabIndex = 123
        Me.ButtonExitContrast.UseVisualStyleBackColor = True
        '
        'PanelB2
        '
        Me.PanelB2.BackColor = System.Drawing.Color.DimGray
        Me.PanelB2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelB2.Location = New System.Drawing.Point(0, 589)
        Me.PanelB2.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelB2.Name = "PanelB2"
        Me.PanelB2.Size = New System.Drawing.Size(100, 1)
        Me.PanelB2.TabIndex = 5
        '
        'PanelB3
        '
        Me.PanelB3.BackColor = System.Drawing.Color.DimGray
        Me.PanelB3.Controls.Add(Me.PanelB5)
        Me.PanelB3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelB3.Location = New System.Drawing.Point(0, 100)
        Me.PanelB3.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelB3.Name = "PanelB3"
        Me.PanelB3.Size = New System.Drawing.Size(100, 489)
        Me.PanelB3.TabIndex = 4
        '
        'PanelB5
        '
        Me.PanelB5.BackColor = System.Drawing.Color.DimGray
        Me.PanelB5.Controls.Add(Me.ButtonBrightnessMinus)
        Me.PanelB5.Controls.Add(Me.ButtonBrightnessPlus)
        Me.PanelB5.Controls.Add(Me.ButtonContrastMinus)
        Me.PanelB5.Controls.Add(Me.ButtonContrastPlus)
        Me.PanelB5.Controls.Add(Me.Sceye_BrightnessSlider)
        Me.PanelB5.Controls.Add(Me.Sceye_ContrastSlider)
        Me.PanelB5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelB5.Location = New System.Drawing.Point(0, 0)
        Me.PanelB5.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelB5.Name = "PanelB5"
        Me.PanelB5.Size = New System.Drawing.Size(100, 489)
        Me.PanelB5.TabIndex = 2
        '
        'ButtonBrightnessMinus
        '
        Me.ButtonBrightnessMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonBrightnessMinus.BackgroundImage = CType(resources.GetObject("ButtonBrightnessMinus.BackgroundImage"), System.Drawing.Image)
        Me.ButtonBrightnessMinus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonBrightnessMinus.FlatAppearance.BorderSize = 0
        Me.ButtonBrightnessMinus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBrightnessMinus.ForeColor = System.Drawing.Color.White
        Me.ButtonBrightnessMinus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonBrightnessMinus.ImageKey = "(Keine)"
        Me.ButtonBrightnessMinus.Location = New System.Drawing.Point(60, 424)
        Me.ButtonBrightnessMinus.Name = "ButtonBrightnessMinus"
        Me.ButtonBrightnessMinus.Size = New System.Drawing.Size(30, 30)
        Me.ButtonBrightnessMinus.TabIndex = 116
        Me.ButtonBrightnessMinus.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonBrightnessMinus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonBrightnessMinus.UseVisualStyleBackColor = False
        '
        'ButtonBrightnessPlus
        '
        Me.ButtonBrightnessPlus.BackgroundImage = CType(resources.GetObject("ButtonBrightnessPlus.BackgroundImage"), System.Drawing.Image)
        Me.ButtonBrightnessPlus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonBrightnessPlus.FlatAppearance.BorderSize = 0
        Me.ButtonBrightnessPlus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBrightnessPlus.ForeColor = System.Drawing.Color.White
        Me.ButtonBrightnessPlus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonBrightnessPlus.ImageKey = "(Keine)"
        Me.ButtonBrightnessPlus.Location = New System.Drawing.Point(60, 27)
        Me.ButtonBrightnessPlus.Name = "ButtonBrightnessPlus"
        Me.ButtonBrightnessPlus.Size = New System.Drawing.Size(30, 30)
        Me.ButtonBrightnessPlus.TabIndex = 115
        Me.ButtonBrightnessPlus.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonBrightnessPlus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonBrightnessPlus.UseVisualStyleBackColor = False
        '
        'ButtonContrastMinus
        '
        Me.ButtonContrastMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonContrastMinus.BackgroundImage = CType(resources.GetObject("ButtonContrastMinus.BackgroundImage"), System.Drawing.Image)
        Me.ButtonContrastMinus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonContrastMinus.FlatAppearance.BorderSize = 0
        Me.ButtonContrastMinus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonContrastMinus.ForeColor = System.Drawing.Color.White
        Me.ButtonContrastMinus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonContrastMinus.ImageKey = "(Keine)"
        Me.ButtonContrastMinus.Location = New System.Drawing.Point(10, 424)
        Me.ButtonContrastMinus.Name = "ButtonContrastMinus"
        Me.ButtonContrastMinus.Size = New System.Drawing.Size(30, 30)
        Me.ButtonContrastMinus.TabIndex = 114
        Me.ButtonContrastMinus.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonContrastMinus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonContrastMinus.UseVisualStyleBackColor = False
        '
        'ButtonContrastPlus
        '
        Me.ButtonContrastPlus.BackgroundImage = CType(resources.GetObject("ButtonContrastPlus.BackgroundImage"), System.Drawing.Image)
        Me.ButtonContrastPlus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonContrastPlus.FlatAppearance.BorderSize = 0
        Me.ButtonContrastPlus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonContrastPlus.ForeColor = System.Drawing.Color.White
        Me.ButtonContrastPlus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonContrastPlus.ImageKey = "(Keine)"
        Me.ButtonContrastPlus.Location = New System.Drawing.Point(10, 27)
        Me.ButtonContrastPlus.Name = "ButtonContrastPlus"
        Me.ButtonContrastPlus.Size = New System.Drawing.Size(30, 30)
        Me.ButtonContrastPlus.TabIndex = 113
        Me.ButtonContrastPlus.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonContrastPlus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonContrastPlus.UseVisualStyleBackColor = False
        '
        'Sceye_BrightnessSlider
        '
        Me.Sceye_BrightnessSlider.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sceye_BrightnessSlider.BackColor = System.Drawing.Color.Transparent
        Me.Sceye_BrightnessSlider.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sceye_BrightnessSlider.ForeColor = System.Drawing.Color.Transparent
        Me.Sceye_BrightnessSlider.Location = New System.Drawing.Point(55, 55)
        Me.Sceye_BrightnessSlider.Margin = New System.Windows.Forms.Padding(0)
        Me.Sceye_BrightnessSlider.Name = "Sceye_BrightnessSlider"
        Me.Sceye_BrightnessSlider.Size = New System.Drawing.Size(40, 377)
        Me.Sceye_BrightnessSlider.TabIndex = 1
        '
        'Sceye_ContrastSlider
        '
        Me.Sceye_ContrastSlider.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sceye_ContrastSlider.BackColor = System.Drawing.Color.Transparent
        Me.Sceye_ContrastSlider.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sceye_ContrastSlider.ForeColor = System.Drawing.Color.Transparent
        Me.Sceye_ContrastSlider.Location = New System.Drawing.Point(5, 55)
        Me.Sceye_ContrastSlider.Margin = New System.Windows.Forms.Padding(0)
        Me.Sceye_ContrastSlider.Name = "Sceye_ContrastSlider"
        Me.Sceye_ContrastSlider.Size = New System.Drawing.Size(40, 377)
        Me.Sceye_ContrastSlider.TabIndex = 0
        '
        'PanelB7
        '
        Me.PanelB7.BackColor = System.Drawing.Color.DimGray
        Me.PanelB7.Controls.Add(Me.ToggleButtonAutoBrightness)
        Me.PanelB7.Controls.Add(Me.ToggleButtonAutoContrast)
        Me.PanelB7.Controls.Add(Me.TextBox1)
        Me.PanelB7.Controls.Add(Me.ButtonAutoContrast)
        Me.PanelB7.Controls.Add(Me.ButtonAutoBrightness)
        Me.PanelB7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelB7.Location = New System.Drawing.Point(0, 0)
        Me.PanelB7.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelB7.Name = "PanelB7"
        Me.PanelB7.Size = New System.Drawing.Size(100, 100)
        Me.PanelB7.TabIndex = 0
        '
        'ToggleButtonAutoBrightness
        '
        Me.ToggleButtonAutoBrightness.BackColor = System.Drawing.Color.Transparent
        Me.ToggleButtonAutoBrightness.BackgroundImage = CType(resources.GetObject("ToggleButtonAutoBrightness.BackgroundImage"), System.Drawing.Image)
        Me.ToggleButtonAutoBrightness.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ToggleButtonAutoBrightness.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.ToggleButtonAutoBrightness.FlatAppearance.BorderSize = 0
        Me.ToggleButtonAutoBrightness.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ToggleButtonAutoBrightness.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ToggleButtonAutoBrightness.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ToggleButtonAutoBrightness.Font = New System.Drawing.Font("Tahoma", 9.01!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleButtonAutoBrightness.ForeColor = System.Drawing.Color.White
        Me.ToggleButtonAutoBrightness.Location = New System.Drawing.Point(51, 71)
        Me.ToggleButtonAutoBrightness.Margin = New System.Windows.Forms.Padding(0)
        Me.ToggleButtonAutoBrightness.Name = "ToggleButtonAutoBrightness"
        Me.ToggleButtonAutoBrightness.Size = New System.Drawing.Size(48, 23)
        Me.ToggleButtonAutoBrightness.TabIndex = 121
        Me.ToggleButtonAutoBrightness.UseVisualStyleBackColor = False
        '
        'ToggleButtonAutoContrast
        '
        Me.ToggleButtonAutoContrast.BackColor = System.Drawing.Color.Transparent
        Me.ToggleButtonAutoContrast.BackgroundImage = CType(resources.GetObject("ToggleButtonAutoContrast.BackgroundImage"), System.Drawing.Image)
        Me.ToggleButtonAutoContrast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ToggleButtonAutoContrast.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.ToggleButtonAutoContrast.FlatAppearance.BorderSize = 0
        Me.ToggleButtonAutoContrast.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ToggleButtonAutoContrast.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ToggleButtonAutoContrast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ToggleButtonAutoContrast.Font = New System.Drawing.Font("Tahoma", 9.01!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleButtonAutoContrast.ForeColor = System.Drawing.Color.White
        Me.ToggleButtonAutoContrast.Location = New System.Drawing.Point(1, 71)
        Me.ToggleButtonAutoContrast.Margin = New System.Windows.Forms.Padding(0)
        Me.ToggleButtonAutoContrast.Name = "ToggleButtonAutoContrast"
        Me.ToggleButtonAutoContrast.Size = New System.Drawing.Size(48, 23)
        Me.ToggleButtonAutoContrast.TabIndex = 117
        Me.ToggleButtonAutoContrast.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(3, 2)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(94, 13)
        Me.TextBox1.TabIndex = 120
        Me.TextBox1.Text = "Auto"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonAutoContrast
        '
        Me.ButtonAutoContrast.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonAutoContrast.BackgroundImage = CType(resources.GetObject("ButtonAutoContrast.BackgroundImage"), System.Drawing.Image)
        Me.ButtonAutoContrast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonAutoContrast.Enabled = False
        Me.ButtonAutoContrast.FlatAppearance.BorderSize = 0
        Me.ButtonAutoContrast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAutoContrast.ForeColor = System.Drawing.Color.White
        Me.ButtonAutoContrast.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonAutoContrast.ImageKey = "(Keine)"
        Me.ButtonAutoContrast.Location = New System.Drawing.Point(1, 17)
        Me.ButtonAutoContrast.Name = "ButtonAutoContrast"
        Me.ButtonAutoContrast.Size = New System.Drawing.Size(48, 48)
        Me.ButtonAutoContrast.TabIndex = 117
        Me.ButtonAutoContrast.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonAutoContrast.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonAutoContrast.UseVisualStyleBackColor = False
        '
        'ButtonAutoBrightness
        '
        Me.ButtonAutoBrightness.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonAutoBrightness.BackgroundImage = CType(resources.GetObject("ButtonAutoBrightness.BackgroundImage"), System.Drawing.Image)
        Me.ButtonAutoBrightness.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonAutoBrightness.Enabled = False
        Me.ButtonAutoBrightness.FlatAppearance.BorderSize = 0
        Me.ButtonAutoBrightness.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAutoBrightness.ForeColor = System.Drawing.Color.White
        Me.ButtonAutoBrightness.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonAutoBrightness.ImageKey = "(Keine)"
        Me.ButtonAutoBrightness.Location = New System.Drawing.Point(51, 17)
        Me.ButtonAutoBrightness.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonAutoBrightness.Name = "ButtonAutoBrightness"
        Me.ButtonAutoBrightness.Size = New System.Drawing.Size(48, 48)
        Me.ButtonAutoBrightness.TabIndex = 116
        Me.ButtonAutoBrightness.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonAutoBrightness.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ButtonAutoBrightness.UseVisualStyleBackColor = False
        '
        'TLP_Edit
        '
        Me.TLP_Edit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TLP_Edit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Edit.ColumnCount = 1
        Me.TLP_Edit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_Edit.Controls.Add(Me.PanelBK1, 0, 5)
        Me.TLP_Edit.Controls.Add(Me.PanelBK3, 0, 1)
        Me.TLP_Edit.Controls.Add(Me.PanelBK5, 0, 0)
        Me.TLP_Edit.Controls.Add(Me.PanelBK4, 0, 2)
        Me.TLP_Edit.Controls.Add(Me.PanelBK2, 0, 3)
        Me.TLP_Edit.Controls.Add(Me.PanelBK6, 0, 4)
        Me.TLP_Edit.Location = New System.Drawing.Point(840, 0)
        Me.TLP_Edit.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_Edit.Name = "TLP_Edit"
        Me.TLP_Edit.RowCount = 6
        Me.TLP_Edit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TLP_Edit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_Edit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_Edit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_Edit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_Edit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TLP_Edit.Size = New System.Drawing.Size(100, 640)
        Me.TLP_Edit.TabIndex = 10
        '
        'PanelBK1
        '
        Me.PanelBK1.BackColor = System.Drawing.Color.DimGray
        Me.PanelBK1.Controls.Add(Me.ButtonExitEdit)
        Me.PanelBK1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBK1.Location = New System.Drawing.Point(0, 588)
        Me.PanelBK1.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelBK1.Name = "PanelBK1"
        Me.PanelBK1.Size = New System.Drawing.Size(100, 52)
        Me.PanelBK1.TabIndex = 6
        '
        'ButtonExitEdit
        '
        Me.ButtonExitEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonExitEdit.FlatAppearance.BorderSize = 0
        Me.ButtonExitEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonExitEdit.Image = CType(resources.GetObject("ButtonExitEdit.Image"), System.Drawing.Image)
        Me.ButtonExitEdit.Location = New System.Drawing.Point(0, 0)
        Me.ButtonExitEdit.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonExitEdit.Name = "ButtonExitEdit"
        Me.ButtonExitEdit.Size = New System.Drawing.Size(100, 50)
        Me.ButtonExitEdit.TabIndex = 123
        Me.ButtonExitEdit.UseVisualStyleBackColor = True
        '
        'PanelBK3
        '
        Me.PanelBK3.BackColor = System.Drawing.Color.DimGray
        Me.PanelBK3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBK3.Location = New System.Drawing.Point(0, 196)
        Me.PanelBK3.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelBK3.Name = "PanelBK3"
        Me.PanelBK3.Size = New System.Drawing.Size(100, 98)
        Me.PanelBK3.TabIndex = 4
        '
        'PanelBK5
        '
        Me.PanelBK5.BackColor = System.Drawing.Color.DimGray
        Me.PanelBK5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBK5.Location = New System.Drawing.Point(0, 0)
        Me.PanelBK5.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelBK5.Name = "PanelBK5"
        Me.PanelBK5.Size = New System.Drawing.Size(100, 196)
        Me.PanelBK5.TabIndex = 0
        '
        'PanelBK4
        '
        Me.PanelBK4.BackColor = System.Drawing.Color.DimGray
        Me.PanelBK4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBK4.Location = New System.Drawing.Point(0, 294)
        Me.PanelBK4.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelBK4.Name = "PanelBK4"
        Me.PanelBK4.Size = New System.Drawing.Size(100, 98)
        Me.PanelBK4.TabIndex = 7
        '
        'PanelBK2
        '
        Me.PanelBK2.BackColor = System.Drawing.Color.DimGray
        Me.PanelBK2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBK2.Location = New System.Drawing.Point(0, 392)
        Me.PanelBK2.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelBK2.Name = "PanelBK2"
        Me.PanelBK2.Size = New System.Drawing.Size(100, 98)
        Me.PanelBK2.TabIndex = 5
        '
        'PanelBK6
        '
        Me.PanelBK6.BackColor = System.Drawing.Color.DimGray
        Me.PanelBK6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBK6.Location = New System.Drawing.Point(0, 490)
        Me.PanelBK6.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelBK6.Name = "PanelBK6"
        Me.PanelBK6.Size = New System.Drawing.Size(100, 98)
        Me.PanelBK6.TabIndex = 8
        '
        'TLP_Timedscan
        '
        Me.TLP_Timedscan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TLP_Timedscan.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Timedscan.ColumnCount = 1
        Me.TLP_Timedscan.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_Timedscan.Controls.Add(Me.PanelT6, 0, 3)
        Me.TLP_Timedscan.Controls.Add(Me.PanelT7, 0, 2)
        Me.TLP_Timedscan.Controls.Add(Me.PanelT8, 0, 1)
        Me.TLP_Timedscan.Controls.Add(Me.PanelT10, 0, 0)
        Me.TLP_Timedscan.Location = New System.Drawing.Point(480, 1)
        Me.TLP_Timedscan.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_Timedscan.Name = "TLP_Timedscan"
        Me.TLP_Timedscan.RowCount = 4
        Me.TLP_Timedscan.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TLP_Timedscan.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_Timedscan.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TLP_Timedscan.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TLP_Timedscan.Size = New System.Drawing.Size(100, 640)
        Me.TLP_Timedscan.TabIndex = 11
        '
        'PanelT6
        '
        Me.PanelT6.BackColor = System.Drawing.Color.DimGray
        Me.PanelT6.Controls.Add(Me.ButtonExitTimedscan)
        Me.PanelT6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelT6.Location = New System.Drawing.Point(0, 590)
        Me.PanelT6.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelT6.Name = "PanelT6"
        Me.PanelT6.Size = New System.Drawing.Size(100, 50)
        Me.PanelT6.TabIndex = 6
        '
        'ButtonExitTimedscan
        '
        Me.ButtonExitTimedscan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonExitTimedscan.FlatAppearance.BorderSize = 0
        Me.ButtonExitTimedscan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonExitTimedscan.Image = CType(resources.GetObject("ButtonExitTimedscan.Image"), System.Drawing.Image)
        Me.ButtonExitTimedscan.Location = New System.Drawing.Point(0, -2)
        Me.ButtonExitTimedscan.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonExitTimedscan.Name = "ButtonExitTimedscan"
        Me.ButtonExitTimedscan.Size = New System.Drawing.Size(100, 50)
        Me.ButtonExitTimedscan.TabIndex = 123
        Me.ButtonExitTimedscan.UseVisualStyleBackColor = True
        '
        'PanelT7
        '
        Me.PanelT7.BackColor = System.Drawing.Color.DimGray
        Me.PanelT7.Controls.Add(Me.TimedScanText)
        Me.PanelT7.Controls.Add(Me.TimedTimerTextBox)
        Me.PanelT7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelT7.Location = New System.Drawing.Point(0, 530)
        Me.PanelT7.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelT7.Name = "PanelT7"
        Me.PanelT7.Size = New System.Drawing.Size(100, 60)
        Me.PanelT7.TabIndex = 5
        '
        'TimedScanText
        '
        Me.TimedScanText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TimedScanText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TimedScanText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimedScanText.ForeColor = System.Drawing.Color.White
        Me.TimedScanText.Location = New System.Drawing.Point(3, 7)
        Me.TimedScanText.Name = "TimedScanText"
        Me.TimedScanText.ReadOnly = True
        Me.TimedScanText.Size = New System.Drawing.Size(94, 13)
        Me.TimedScanText.TabIndex = 1
        Me.TimedScanText.Text = "delay"
        Me.TimedScanText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TimedTimerTextBox
        '
        Me.TimedTimerTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TimedTimerTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TimedTimerTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimedTimerTextBox.ForeColor = System.Drawing.Color.White
        Me.TimedTimerTextBox.Location = New System.Drawing.Point(3, 26)
        Me.TimedTimerTextBox.Name = "TimedTimerTextBox"
        Me.TimedTimerTextBox.ReadOnly = True
        Me.TimedTimerTextBox.Size = New System.Drawing.Size(94, 13)
        Me.TimedTimerTextBox.TabIndex = 0
        Me.TimedTimerTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanelT8
        '
        Me.PanelT8.BackColor = System.Drawing.Color.DimGray
        Me.PanelT8.Controls.Add(Me.PanelT9)
        Me.PanelT8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelT8.Location = New System.Drawing.Point(0, 100)
        Me.PanelT8.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelT8.Name = "PanelT8"
        Me.PanelT8.Size = New System.Drawing.Size(100, 430)
        Me.PanelT8.TabIndex = 4
        '
        'PanelT9
        '
        Me.PanelT9.BackColor = System.Drawing.Color.DimGray
        Me.PanelT9.Controls.Add(Me.Sceye_VerticalTimerTime)
        Me.PanelT9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelT9.Location = New System.Drawing.Point(0, 0)
        Me.PanelT9.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelT9.Name = "PanelT9"
        Me.PanelT9.Size = New System.Drawing.Size(100, 430)
        Me.PanelT9.TabIndex = 2
        '
        'Sceye_VerticalTimerTime
        '
        Me.Sceye_VerticalTimerTime.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sceye_VerticalTimerTime.BackColor = System.Drawing.Color.Transparent
        Me.Sceye_VerticalTimerTime.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sceye_VerticalTimerTime.ForeColor = System.Drawing.Color.Transparent
        Me.Sceye_VerticalTimerTime.Location = New System.Drawing.Point(30, 0)
        Me.Sceye_VerticalTimerTime.Margin = New System.Windows.Forms.Padding(0)
        Me.Sceye_VerticalTimerTime.Name = "Sceye_VerticalTimerTime"
        Me.Sceye_VerticalTimerTime.Size = New System.Drawing.Size(40, 430)
        Me.Sceye_VerticalTimerTime.TabIndex = 1
        '
        'PanelT10
        '
        Me.PanelT10.BackColor = System.Drawing.Color.DimGray
        Me.PanelT10.Controls.Add(Me.ToggleButtonTimedScan)
        Me.PanelT10.Controls.Add(Me.ProgressBarTimerTime)
        Me.PanelT10.Controls.Add(Me.Button5)
        Me.PanelT10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelT10.Location = New System.Drawing.Point(0, 0)
        Me.PanelT10.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelT10.Name = "PanelT10"
        Me.PanelT10.Size = New System.Drawing.Size(100, 100)
        Me.PanelT10.TabIndex = 0
        '
        'ToggleButtonTimedScan
        '
        Me.ToggleButtonTimedScan.BackColor = System.Drawing.Color.Transparent
        Me.ToggleButtonTimedScan.BackgroundImage = CType(resources.GetObject("ToggleButtonTimedScan.BackgroundImage"), System.Drawing.Image)
        Me.ToggleButtonTimedScan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ToggleButtonTimedScan.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.ToggleButtonTimedScan.FlatAppearance.BorderSize = 0
        Me.ToggleButtonTimedScan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ToggleButtonTimedScan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ToggleButtonTimedScan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ToggleButtonTimedScan.Font = New System.Drawing.Font("Tahoma", 9.01!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleButtonTimedScan.ForeColor = System.Drawing.Color.White
        Me.ToggleButtonTimedScan.Location = New System.Drawing.Point(25, 75)
        Me.ToggleButtonTimedScan.Margin = New System.Windows.Forms.Padding(0)
        Me.ToggleButtonTimedScan.Name = "ToggleButtonTimedScan"
        Me.ToggleButtonTimedScan.Size = New System.Drawing.Size(48, 23)
        Me.ToggleButtonTimedScan.TabIndex = 129
        Me.ToggleButtonTimedScan.UseVisualStyleBackColor = False
        '
        'ProgressBarTimerTime
        '
        Me.ProgressBarTimerTime.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ProgressBarTimerTime.Location = New System.Drawing.Point(5, 62)
        Me.ProgressBarTimerTime.Name = "ProgressBarTimerTime"
        Me.ProgressBarTimerTime.Size = New System.Drawing.Size(90, 10)
        Me.ProgressBarTimerTime.Step = 2
        Me.ProgressBarTimerTime.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarTimerTime.TabIndex = 121
        Me.ProgressBarTimerTime.Visible = False
        '
        'Button5
        '
        Me.Button5.BackgroundImage = CType(resources.GetObject("Button5.BackgroundImage"), System.Drawing.Image)
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button5.Enabled = False
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(5, 8)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(90, 50)
        Me.Button5.TabIndex = 129
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button5.UseVisualStyleBackColor = False
        '
        'TimerHotFolderProgress
        '
        Me.TimerHotFolderProgress.Interval = 10
        '
        'sceyeSphere_Panel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.TLP_Timedscan)
        Me.Controls.Add(Me.TLP_Edit)
        Me.Controls.Add(Me.TLP_ContrastBrightness)
        Me.Controls.Add(Me.TLP_Export)
        Me.Controls.Add(Me.TLP_SceyeSettings)
        Me.Controls.Add(Me.TLP_Sceye)
        Me.Controls.Add(Me.TLP_Config)
        Me.Controls.Add(Me.TLP_Main)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.MaximumSize = New System.Drawing.Size(1200, 2000)
        Me.MinimumSize = New System.Drawing.Size(100, 200)
        Me.Name = "sceyeSphere_Panel"
        Me.Size = New System.Drawing.Size(1085, 640)
        Me.TLP_Main.ResumeLayout(False)
        Me.PanelExport.ResumeLayout(False)
        Me.PanelSceye.ResumeLayout(False)
        Me.PanelSceye.PerformLayout()
        Me.PanelViewer.ResumeLayout(False)
        Me.PanelScanMode.ResumeLayout(False)
        Me.PanelScanMode.PerformLayout()
        Me.TLP_Config.ResumeLayout(False)
        Me.PanelC7.ResumeLayout(False)
        Me.PanelC4.ResumeLayout(False)
        Me.PanelC3.ResumeLayout(False)
        Me.PanelC2.ResumeLayout(False)
        Me.PanelC1.ResumeLayout(False)
        Me.TLP_Sceye.ResumeLayout(False)
        Me.PanelS7.ResumeLayout(False)
        Me.PanelS4.ResumeLayout(False)
        Me.PanelS3.ResumeLayout(False)
        Me.PanelS2.ResumeLayout(False)
        Me.PanelS1.ResumeLayout(False)
        Me.PanelS8.ResumeLayout(False)
        Me.TLP_SceyeSettings.ResumeLayout(False)
        Me.PanelE7.ResumeLayout(False)
        Me.PanelE6.ResumeLayout(False)
        Me.PanelE6.PerformLayout()
        Me.PanelE5.ResumeLayout(False)
        Me.PanelE5.PerformLayout()
        Me.PanelE4.ResumeLayout(False)
        Me.PanelE4.PerformLayout()
        Me.PanelE3.ResumeLayout(False)
        Me.PanelE3.PerformLayout()
        Me.PanelE2.ResumeLayout(False)
        Me.PanelE2.PerformLayout()
        Me.PanelE1.ResumeLayout(False)
        Me.PanelE1.PerformLayout()
        Me.TLP_Export.ResumeLayout(False)
        Me.PanelX7.ResumeLayout(False)
        Me.TLP_ContrastBrightness.ResumeLayout(False)
        Me.PanelB1.ResumeLayout(False)
        Me.PanelB3.ResumeLayout(False)
        Me.PanelB5.ResumeLayout(False)
        Me.PanelB7.ResumeLayout(False)
        Me.PanelB7.PerformLayout()
        Me.TLP_Edit.ResumeLayout(False)
        Me.PanelBK1.ResumeLayout(False)
        Me.TLP_Timedscan.ResumeLayout(False)
        Me.PanelT6.ResumeLayout(False)
        Me.PanelT7.ResumeLayout(False)
        Me.PanelT7.PerformLayout()
        Me.PanelT8.ResumeLayout(False)
        Me.PanelT9.ResumeLayout(False)
        Me.PanelT10.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

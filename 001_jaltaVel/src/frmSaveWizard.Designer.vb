<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaveWizard
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaveWizard))
        Dim LVItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("profile JPG", 1)
        Dim LVItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("profile TIF", 2)
        Dim LVItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("profile PDF+ mit viel Text", 4)
        Me.TLP_SubSettings = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_SaveProfile = New System.Windows.Forms.Button()
        Me.Button_Go = New System.Windows.Forms.Button()
        Me.Button_Step1 = New System.Windows.Forms.Button()
        Me.TextBox_Folderpath = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.RButton_Tif = New System.Windows.Forms.RadioButton()
        Me.ImageList75 = New System.Windows.Forms.ImageList(Me.components)
        Me.RButton_Jpg = New System.Windows.Forms.RadioButton()
        Me.RButton_Pdf = New System.Windows.Forms.RadioButton()
        Me.RButton_Pdfplus = New System.Windows.Forms.RadioButton()
        Me.ImageList100 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label_Step1 = New System.Windows.Forms.Label()
        Me.Label_Step2 = New System.Windows.Forms.Label()
        Me.Label_Step3 = New System.Windows.Forms.Label()
        Me.RButton_OriginalFilename = New System.Windows.Forms.RadioButton()
        Me.RButton_RuleFilename = New System.Windows.Forms.RadioButton()
        Me.TextBox_RuleFilename = New System.Windows.Forms.TextBox()
        Me.ComboBox_FilenameRuleSelection = New System.Windows.Forms.ComboBox()
        Me.Label_FileList = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.LV_Profiles = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ImageList16 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel_Profiles = New System.Windows.Forms.Panel()
        Me.TLP_Main = New System.Windows.Forms.TableLayoutPanel()
        Me.TLP_Profiles = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_RemoveProfile = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button_MinMaxProfiles = New System.Windows.Forms.Button()
        Me.Label_ProfileList = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TLP_Files = New System.Windows.Forms.TableLayoutPanel()
        Me.LV_Docs = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label_DocList = New System.Windows.Forms.Label()
        Me.Button_MinMaxFilelist = New System.Windows.Forms.Button()
        Me.TLP_SaveSettings = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel_WebBrowser = New System.Windows.Forms.Panel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.TLP_SubSettings.SuspendLayout
        Me.TableLayoutPanel3.SuspendLayout
        Me.Panel_Profiles.SuspendLayout
        Me.TLP_Main.SuspendLayout
        Me.TLP_Profiles.SuspendLayout
        Me.Panel4.SuspendLayout
        Me.Panel5.SuspendLayout
        Me.TLP_Files.SuspendLayout
        Me.Panel6.SuspendLayout
        Me.TLP_SaveSettings.SuspendLayout
        Me.Panel1.SuspendLayout
        Me.Panel2.SuspendLayout
        Me.Panel3.SuspendLayout
        Me.Panel_WebBrowser.SuspendLayout
        Me.SuspendLayout
        '
        'TLP_SubSettings
        '
        Me.TLP_SubSettings.ColumnCount = 3
        Me.TLP_SubSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150!))
        Me.TLP_SubSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TLP_SubSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TLP_SubSettings.Controls.Add(Me.Button_SaveProfile, 0, 0)
        Me.TLP_SubSettings.Controls.Add(Me.Button_Go, 2, 0)
        Me.TLP_SubSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLP_SubSettings.Location = New System.Drawing.Point(0, 520)
        Me.TLP_SubSettings.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_SubSettings.Name = "TLP_SubSettings"
        Me.TLP_SubSettings.RowCount = 1
        Me.TLP_SubSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TLP_SubSettings.Size = New System.Drawing.Size(436, 35)
        Me.TLP_SubSettings.TabIndex = 4
        '
        'Button_SaveProfile
        '
        Me.Button_SaveProfile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_SaveProfile.Location = New System.Drawing.Point(0, 3)
        Me.Button_SaveProfile.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.Button_SaveProfile.Name = "Button_SaveProfile"
        Me.Button_SaveProfile.Size = New System.Drawing.Size(147, 29)
        Me.Button_SaveProfile.TabIndex = 7
        Me.Button_SaveProfile.TabStop = false
        Me.Button_SaveProfile.Text = "save as new Profile"
        Me.Button_SaveProfile.UseVisualStyleBackColor = true
        '
        'Button_Go
        '
        Me.Button_Go.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button_Go.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button_Go.Location = New System.Drawing.Point(341, 3)
        Me.Button_Go.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Button_Go.Name = "Button_Go"
        Me.Button_Go.Size = New System.Drawing.Size(95, 29)
        Me.Button_Go.TabIndex = 10
        Me.Button_Go.Text = "SAVE"
        Me.Button_Go.UseVisualStyleBackColor = true
        '
        'Button_Step1
        '
        Me.Button_Step1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button_Step1.Location = New System.Drawing.Point(391, 55)
        Me.Button_Step1.Name = "Button_Step1"
        Me.Button_Step1.Size = New System.Drawing.Size(32, 23)
        Me.Button_Step1.TabIndex = 1
        Me.Button_Step1.TabStop = false
        Me.Button_Step1.Text = "..."
        Me.Button_Step1.UseVisualStyleBackColor = true
        '
        'TextBox_Folderpath
        '
        Me.TextBox_Folderpath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TextBox_Folderpath.Location = New System.Drawing.Point(14, 56)
        Me.TextBox_Folderpath.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.TextBox_Folderpath.Name = "TextBox_Folderpath"
        Me.TextBox_Folderpath.ReadOnly = true
        Me.TextBox_Folderpath.Size = New System.Drawing.Size(371, 20)
        Me.TextBox_Folderpath.TabIndex = 0
        Me.TextBox_Folderpath.TabStop = false
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 4
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel3.Controls.Add(Me.RButton_Tif, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.RButton_Jpg, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.RButton_Pdf, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.RButton_Pdfplus, 3, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(14, 61)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(400, 102)
        Me.TableLayoutPanel3.TabIndex = 2
        '
        'RButton_Tif
        '
        Me.RButton_Tif.AccessibleDescription = "Tif"
        Me.RButton_Tif.AutoSize = true
        Me.RButton_Tif.Checked = true
        Me.RButton_Tif.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RButton_Tif.ImageIndex = 2
        Me.RButton_Tif.ImageList = Me.ImageList75
        Me.RButton_Tif.Location = New System.Drawing.Point(3, 3)
        Me.RButton_Tif.Name = "RButton_Tif"
        Me.RButton_Tif.Size = New System.Drawing.Size(94, 96)
        Me.RButton_Tif.TabIndex = 2
        Me.RButton_Tif.TabStop = true
        Me.RButton_Tif.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RButton_Tif.UseVisualStyleBackColor = true
        '
        'ImageList75
        '
        Me.ImageList75.ImageStream = CType(resources.GetObject("ImageList75.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList75.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList75.Images.SetKeyName(0, "75-blank.png")
        Me.ImageList75.Images.SetKeyName(1, "75-JPG.png")
        Me.ImageList75.Images.SetKeyName(2, "75-TIF.png")
        Me.ImageList75.Images.SetKeyName(3, "75-PDF.png")
        Me.ImageList75.Images.SetKeyName(4, "75-PDFplus.png")
        '
        'RButton_Jpg
        '
        Me.RButton_Jpg.AccessibleDescription = "Jpg"
        Me.RButton_Jpg.AutoSize = true
        Me.RButton_Jpg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RButton_Jpg.ImageIndex = 1
        Me.RButton_Jpg.ImageList = Me.ImageList75
        Me.RButton_Jpg.Location = New System.Drawing.Point(103, 3)
        Me.RButton_Jpg.Name = "RButton_Jpg"
        Me.RButton_Jpg.Size = New System.Drawing.Size(94, 96)
        Me.RButton_Jpg.TabIndex = 3
        Me.RButton_Jpg.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RButton_Jpg.UseVisualStyleBackColor = true
        '
        'RButton_Pdf
        '
        Me.RButton_Pdf.AutoSize = true
        Me.RButton_Pdf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RButton_Pdf.ImageIndex = 3
        Me.RButton_Pdf.ImageList = Me.ImageList75
        Me.RButton_Pdf.Location = New System.Drawing.Point(203, 3)
        Me.RButton_Pdf.Name = "RButton_Pdf"
        Me.RButton_Pdf.Size = New System.Drawing.Size(94, 96)
        Me.RButton_Pdf.TabIndex = 4
        Me.RButton_Pdf.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RButton_Pdf.UseVisualStyleBackColor = true
        '
        'RButton_Pdfplus
        '
        Me.RButton_Pdfplus.AutoSize = true
        Me.RButton_Pdfplus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RButton_Pdfplus.ImageIndex = 4
        Me.RButton_Pdfplus.ImageList = Me.ImageList75
        Me.RButton_Pdfplus.Location = New System.Drawing.Point(303, 3)
        Me.RButton_Pdfplus.Name = "RButton_Pdfplus"
        Me.RButton_Pdfplus.Size = New System.Drawing.Size(94, 96)
        Me.RButton_Pdfplus.TabIndex = 5
        Me.RButton_Pdfplus.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RButton_Pdfplus.UseVisualStyleBackColor = true
        '
        'ImageList100
        '
        Me.ImageList100.ImageStream = CType(resources.GetObject("ImageList100.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList100.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList100.Images.SetKeyName(0, "blank_typ.png")
        Me.ImageList100.Images.SetKeyName(1, "Jpg.png")
        Me.ImageList100.Images.SetKeyName(2, "Tif.png")
        Me.ImageList100.Images.SetKeyName(3, "PDF_Typ.png")
        Me.ImageList100.Images.SetKeyName(4, "PDFplus_Typ.png")
        '
        'Label_Step1
        '
        Me.Label_Step1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label_Step1.Location = New System.Drawing.Point(14, 14)
        Me.Label_Step1.Name = "Label_Step1"
        Me.Label_Step1.Size = New System.Drawing.Size(269, 30)
        Me.Label_Step1.TabIndex = 1
        Me.Label_Step1.Text = "1. Select Target Folder"
        Me.Label_Step1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Step2
        '
        Me.Label_Step2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label_Step2.Location = New System.Drawing.Point(14, 14)
        Me.Label_Step2.Name = "Label_Step2"
        Me.Label_Step2.Size = New System.Drawing.Size(270, 30)
        Me.Label_Step2.TabIndex = 2
        Me.Label_Step2.Text = "2. Select Filetype"
        Me.Label_Step2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Step3
        '
        Me.Label_Step3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label_Step3.Location = New System.Drawing.Point(14, 14)
        Me.Label_Step3.Name = "Label_Step3"
        Me.Label_Step3.Size = New System.Drawing.Size(302, 30)
        Me.Label_Step3.TabIndex = 3
        Me.Label_Step3.Text = "3. Filename Wizard"
        Me.Label_Step3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RButton_OriginalFilename
        '
        Me.RButton_OriginalFilename.AutoSize = true
        Me.RButton_OriginalFilename.Checked = true
        Me.RButton_OriginalFilename.Location = New System.Drawing.Point(14, 47)
        Me.RButton_OriginalFilename.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.RButton_OriginalFilename.Name = "RButton_OriginalFilename"
        Me.RButton_OriginalFilename.Size = New System.Drawing.Size(122, 17)
        Me.RButton_OriginalFilename.TabIndex = 6
        Me.RButton_OriginalFilename.TabStop = true
        Me.RButton_OriginalFilename.Text = "Use original filename"
        Me.RButton_OriginalFilename.UseVisualStyleBackColor = true
        '
        'RButton_RuleFilename
        '
        Me.RButton_RuleFilename.AutoSize = true
        Me.RButton_RuleFilename.Location = New System.Drawing.Point(14, 74)
        Me.RButton_RuleFilename.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.RButton_RuleFilename.Name = "RButton_RuleFilename"
        Me.RButton_RuleFilename.Size = New System.Drawing.Size(192, 17)
        Me.RButton_RuleFilename.TabIndex = 7
        Me.RButton_RuleFilename.Text = "nach folgender Regel umbenennen"
        Me.RButton_RuleFilename.UseVisualStyleBackColor = true
        '
        'TextBox_RuleFilename
        '
        Me.TextBox_RuleFilename.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TextBox_RuleFilename.Location = New System.Drawing.Point(212, 97)
        Me.TextBox_RuleFilename.Name = "TextBox_RuleFilename"
        Me.TextBox_RuleFilename.Size = New System.Drawing.Size(202, 20)
        Me.TextBox_RuleFilename.TabIndex = 9
        '
        'ComboBox_FilenameRuleSelection
        '
        Me.ComboBox_FilenameRuleSelection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ComboBox_FilenameRuleSelection.Enabled = false
        Me.ComboBox_FilenameRuleSelection.FormattingEnabled = true
        Me.ComboBox_FilenameRuleSelection.Location = New System.Drawing.Point(212, 70)
        Me.ComboBox_FilenameRuleSelection.Name = "ComboBox_FilenameRuleSelection"
        Me.ComboBox_FilenameRuleSelection.Size = New System.Drawing.Size(202, 21)
        Me.ComboBox_FilenameRuleSelection.TabIndex = 8
        '
        'Label_FileList
        '
        Me.Label_FileList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label_FileList.AutoSize = true
        Me.Label_FileList.Location = New System.Drawing.Point(250, 23)
        Me.Label_FileList.Name = "Label_FileList"
        Me.Label_FileList.Size = New System.Drawing.Size(119, 13)
        Me.Label_FileList.TabIndex = 102
        Me.Label_FileList.Text = "n - Documents selected"
        Me.Label_FileList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "button_blank.png")
        Me.ImageList1.Images.SetKeyName(1, "32-JPG.png")
        Me.ImageList1.Images.SetKeyName(2, "32-TIF.png")
        Me.ImageList1.Images.SetKeyName(3, "32-PDF.png")
        Me.ImageList1.Images.SetKeyName(4, "32-PDFplus.png")
        '
        'LV_Profiles
        '
        Me.LV_Profiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LV_Profiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV_Profiles.Items.AddRange(New System.Windows.Forms.ListViewItem() {LVItem1, LVItem2, LVItem3})
        Me.LV_Profiles.LargeImageList = Me.ImageList1
        Me.LV_Profiles.Location = New System.Drawing.Point(0, 0)
        Me.LV_Profiles.Margin = New System.Windows.Forms.Padding(0)
        Me.LV_Profiles.MultiSelect = false
        Me.LV_Profiles.Name = "LV_Profiles"
        Me.LV_Profiles.ShowGroups = false
        Me.LV_Profiles.ShowItemToolTips = true
        Me.LV_Profiles.Size = New System.Drawing.Size(174, 490)
        Me.LV_Profiles.SmallImageList = Me.ImageList1
        Me.LV_Profiles.StateImageList = Me.ImageList16
        Me.LV_Profiles.TabIndex = 1
        Me.LV_Profiles.TabStop = false
        Me.LV_Profiles.TileSize = New System.Drawing.Size(170, 40)
        Me.LV_Profiles.UseCompatibleStateImageBehavior = false
        Me.LV_Profiles.View = System.Windows.Forms.View.Tile
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 170
        '
        'ImageList16
        '
        Me.ImageList16.ImageStream = CType(resources.GetObject("ImageList16.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList16.Images.SetKeyName(0, "16-blank.png")
        '
        'Panel_Profiles
        '
        Me.Panel_Profiles.Controls.Add(Me.TLP_Main)
        Me.Panel_Profiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Profiles.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Profiles.Name = "Panel_Profiles"
        Me.Panel_Profiles.Size = New System.Drawing.Size(902, 561)
        Me.Panel_Profiles.TabIndex = 2
        '
        'TLP_Main
        '
        Me.TLP_Main.ColumnCount = 3
        Me.TLP_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180!))
        Me.TLP_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TLP_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 280!))
        Me.TLP_Main.Controls.Add(Me.TLP_Profiles, 0, 0)
        Me.TLP_Main.Controls.Add(Me.TLP_Files, 2, 0)
        Me.TLP_Main.Controls.Add(Me.TLP_SaveSettings, 1, 0)
        Me.TLP_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLP_Main.Location = New System.Drawing.Point(0, 0)
        Me.TLP_Main.Name = "TLP_Main"
        Me.TLP_Main.RowCount = 1
        Me.TLP_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TLP_Main.Size = New System.Drawing.Size(902, 561)
        Me.TLP_Main.TabIndex = 0
        '
        'TLP_Profiles
        '
        Me.TLP_Profiles.ColumnCount = 1
        Me.TLP_Profiles.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TLP_Profiles.Controls.Add(Me.Button_RemoveProfile, 0, 2)
        Me.TLP_Profiles.Controls.Add(Me.Panel4, 0, 0)
        Me.TLP_Profiles.Controls.Add(Me.Panel5, 0, 1)
        Me.TLP_Profiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLP_Profiles.Location = New System.Drawing.Point(3, 3)
        Me.TLP_Profiles.Name = "TLP_Profiles"
        Me.TLP_Profiles.RowCount = 3
        Me.TLP_Profiles.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30!))
        Me.TLP_Profiles.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TLP_Profiles.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35!))
        Me.TLP_Profiles.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20!))
        Me.TLP_Profiles.Size = New System.Drawing.Size(174, 555)
        Me.TLP_Profiles.TabIndex = 1
        '
        'Button_RemoveProfile
        '
        Me.Button_RemoveProfile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_RemoveProfile.Enabled = false
        Me.Button_RemoveProfile.Location = New System.Drawing.Point(0, 523)
        Me.Button_RemoveProfile.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Button_RemoveProfile.Name = "Button_RemoveProfile"
        Me.Button_RemoveProfile.Size = New System.Drawing.Size(174, 29)
        Me.Button_RemoveProfile.TabIndex = 2
        Me.Button_RemoveProfile.TabStop = false
        Me.Button_RemoveProfile.Text = "remove Profile"
        Me.Button_RemoveProfile.UseVisualStyleBackColor = true
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Button_MinMaxProfiles)
        Me.Panel4.Controls.Add(Me.Label_ProfileList)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(174, 30)
        Me.Panel4.TabIndex = 3
        '
        'Button_MinMaxProfiles
        '
        Me.Button_MinMaxProfiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button_MinMaxProfiles.FlatAppearance.BorderSize = 0
        Me.Button_MinMaxProfiles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_MinMaxProfiles.Location = New System.Drawing.Point(142, 4)
        Me.Button_MinMaxProfiles.Name = "Button_MinMaxProfiles"
        Me.Button_MinMaxProfiles.Size = New System.Drawing.Size(30, 23)
        Me.Button_MinMaxProfiles.TabIndex = 100
        Me.Button_MinMaxProfiles.TabStop = false
        Me.Button_MinMaxProfiles.Text = ">>|"
        Me.Button_MinMaxProfiles.UseVisualStyleBackColor = true
        '
        'Label_ProfileList
        '
        Me.Label_ProfileList.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label_ProfileList.Location = New System.Drawing.Point(42, 4)
        Me.Label_ProfileList.Name = "Label_ProfileList"
        Me.Label_ProfileList.Size = New System.Drawing.Size(88, 23)
        Me.Label_ProfileList.TabIndex = 99
        Me.Label_ProfileList.Text = "1 click Profiles"
        Me.Label_ProfileList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.LV_Profiles)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 30)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(174, 490)
        Me.Panel5.TabIndex = 4
        '
        'TLP_Files
        '
        Me.TLP_Files.ColumnCount = 1
        Me.TLP_Files.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TLP_Files.Controls.Add(Me.LV_Docs, 0, 1)
        Me.TLP_Files.Controls.Add(Me.Panel6, 0, 0)
        Me.TLP_Files.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLP_Files.Location = New System.Drawing.Point(625, 3)
        Me.TLP_Files.Name = "TLP_Files"
        Me.TLP_Files.RowCount = 3
        Me.TLP_Files.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30!))
        Me.TLP_Files.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TLP_Files.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35!))
        Me.TLP_Files.Size = New System.Drawing.Size(274, 555)
        Me.TLP_Files.TabIndex = 2
        '
        'LV_Docs
        '
        Me.LV_Docs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3})
        Me.LV_Docs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV_Docs.Location = New System.Drawing.Point(0, 30)
        Me.LV_Docs.Margin = New System.Windows.Forms.Padding(0)
        Me.LV_Docs.Name = "LV_Docs"
        Me.LV_Docs.Size = New System.Drawing.Size(274, 490)
        Me.LV_Docs.TabIndex = 103
        Me.LV_Docs.UseCompatibleStateImageBehavior = false
        Me.LV_Docs.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Document"
        Me.ColumnHeader2.Width = 142
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "New Filename"
        Me.ColumnHeader3.Width = 128
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label_DocList)
        Me.Panel6.Controls.Add(Me.Button_MinMaxFilelist)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(274, 30)
        Me.Panel6.TabIndex = 104
        '
        'Label_DocList
        '
        Me.Label_DocList.AutoSize = true
        Me.Label_DocList.Location = New System.Drawing.Point(97, 9)
        Me.Label_DocList.Name = "Label_DocList"
        Me.Label_DocList.Size = New System.Drawing.Size(106, 13)
        Me.Label_DocList.TabIndex = 102
        Me.Label_DocList.Text = "Selected Documents"
        '
        'Button_MinMaxFilelist
        '
        Me.Button_MinMaxFilelist.FlatAppearance.BorderSize = 0
        Me.Button_MinMaxFilelist.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_MinMaxFilelist.Location = New System.Drawing.Point(1, 4)
        Me.Button_MinMaxFilelist.Name = "Button_MinMaxFilelist"
        Me.Button_MinMaxFilelist.Size = New System.Drawing.Size(30, 23)
        Me.Button_MinMaxFilelist.TabIndex = 101
        Me.Button_MinMaxFilelist.TabStop = false
        Me.Button_MinMaxFilelist.Text = "|<<"
        Me.Button_MinMaxFilelist.UseVisualStyleBackColor = true
        '
        'TLP_SaveSettings
        '
        Me.TLP_SaveSettings.ColumnCount = 1
        Me.TLP_SaveSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TLP_SaveSettings.Controls.Add(Me.TLP_SubSettings, 0, 6)
        Me.TLP_SaveSettings.Controls.Add(Me.Label2, 0, 0)
        Me.TLP_SaveSettings.Controls.Add(Me.Panel1, 0, 1)
        Me.TLP_SaveSettings.Controls.Add(Me.Panel2, 0, 3)
        Me.TLP_SaveSettings.Controls.Add(Me.Panel3, 0, 5)
        Me.TLP_SaveSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLP_SaveSettings.Location = New System.Drawing.Point(183, 3)
        Me.TLP_SaveSettings.Name = "TLP_SaveSettings"
        Me.TLP_SaveSettings.RowCount = 7
        Me.TLP_SaveSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30!))
        Me.TLP_SaveSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100!))
        Me.TLP_SaveSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20!))
        Me.TLP_SaveSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TLP_SaveSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20!))
        Me.TLP_SaveSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 140!))
        Me.TLP_SaveSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35!))
        Me.TLP_SaveSettings.Size = New System.Drawing.Size(436, 555)
        Me.TLP_SaveSettings.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(430, 30)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "Settings"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.Panel1.Controls.Add(Me.TextBox_Folderpath)
        Me.Panel1.Controls.Add(Me.Button_Step1)
        Me.Panel1.Controls.Add(Me.Label_Step1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(430, 94)
        Me.Panel1.TabIndex = 103
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.Panel2.Controls.Add(Me.Label_Step2)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 153)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(430, 204)
        Me.Panel2.TabIndex = 104
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.Panel3.Controls.Add(Me.Label_FileList)
        Me.Panel3.Controls.Add(Me.RButton_RuleFilename)
        Me.Panel3.Controls.Add(Me.TextBox_RuleFilename)
        Me.Panel3.Controls.Add(Me.RButton_OriginalFilename)
        Me.Panel3.Controls.Add(Me.ComboBox_FilenameRuleSelection)
        Me.Panel3.Controls.Add(Me.Label_Step3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 383)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(430, 134)
        Me.Panel3.TabIndex = 105
        '
        'Panel_WebBrowser
        '
        Me.Panel_WebBrowser.BackColor = System.Drawing.Color.Transparent
        Me.Panel_WebBrowser.Controls.Add(Me.WebBrowser1)
        Me.Panel_WebBrowser.Location = New System.Drawing.Point(48, 56)
        Me.Panel_WebBrowser.Name = "Panel_WebBrowser"
        Me.Panel_WebBrowser.Size = New System.Drawing.Size(46, 43)
        Me.Panel_WebBrowser.TabIndex = 3
        '
        'WebBrowser1
        '
        Me.WebBrowser1.AllowNavigation = false
        Me.WebBrowser1.AllowWebBrowserDrop = false
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.IsWebBrowserContextMenuEnabled = false
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = true
        Me.WebBrowser1.Size = New System.Drawing.Size(46, 43)
        Me.WebBrowser1.TabIndex = 0
        Me.WebBrowser1.WebBrowserShortcutsEnabled = false
        '
        'frmSaveWizard
        '
        Me.AcceptButton = Me.Button_Go
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(902, 561)
        Me.Controls.Add(Me.Panel_Profiles)
        Me.Controls.Add(Me.Panel_WebBrowser)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmSaveWizard"
        Me.ShowIcon = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save Document(s)"
        Me.TopMost = true
        Me.TLP_SubSettings.ResumeLayout(false)
        Me.TableLayoutPanel3.ResumeLayout(false)
        Me.TableLayoutPanel3.PerformLayout
        Me.Panel_Profiles.ResumeLayout(false)
        Me.TLP_Main.ResumeLayout(false)
        Me.TLP_Profiles.ResumeLayout(false)
        Me.Panel4.ResumeLayout(false)
        Me.Panel5.ResumeLayout(false)
        Me.TLP_Files.ResumeLayout(false)
        Me.Panel6.ResumeLayout(false)
        Me.Panel6.PerformLayout
        Me.TLP_SaveSettings.ResumeLayout(false)
        Me.TLP_SaveSettings.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.Panel2.ResumeLayout(false)
        Me.Panel3.ResumeLayout(false)
        Me.Panel3.PerformLayout
        Me.Panel_WebBrowser.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents TextBox_Folderpath As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RButton_Tif As System.Windows.Forms.RadioButton
    Friend WithEvents RButton_Jpg As System.Windows.Forms.RadioButton
    Friend WithEvents RButton_Pdf As System.Windows.Forms.RadioButton
    Friend WithEvents RButton_Pdfplus As System.Windows.Forms.RadioButton
    Friend WithEvents TLP_SubSettings As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button_SaveProfile As System.Windows.Forms.Button
    Friend WithEvents Button_Go As System.Windows.Forms.Button
    Friend WithEvents LV_Profiles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel_Profiles As System.Windows.Forms.Panel
    Friend WithEvents TLP_Main As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TLP_Profiles As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label_ProfileList As System.Windows.Forms.Label
    Friend WithEvents Panel_WebBrowser As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Button_RemoveProfile As System.Windows.Forms.Button
    Friend WithEvents Button_Step1 As System.Windows.Forms.Button
    Friend WithEvents Label_Step1 As System.Windows.Forms.Label
    Friend WithEvents Label_Step2 As System.Windows.Forms.Label
    Friend WithEvents Label_Step3 As System.Windows.Forms.Label
    Friend WithEvents RButton_OriginalFilename As System.Windows.Forms.RadioButton
    Friend WithEvents RButton_RuleFilename As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_RuleFilename As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_FilenameRuleSelection As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList100 As System.Windows.Forms.ImageList
    Friend WithEvents Label_FileList As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TLP_Files As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LV_Docs As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TLP_SaveSettings As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ImageList75 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList16 As System.Windows.Forms.ImageList
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Button_MinMaxProfiles As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label_DocList As System.Windows.Forms.Label
    Friend WithEvents Button_MinMaxFilelist As System.Windows.Forms.Button
End Class

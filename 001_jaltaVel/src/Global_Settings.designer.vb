Partial Class Global_Settings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Global_Settings))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.RichTextBox4 = New System.Windows.Forms.RichTextBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.RadioRenderDirect3D = New System.Windows.Forms.RadioButton
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.RadioPerformanceHigh = New System.Windows.Forms.RadioButton
        Me.RadioPerformanceMedium = New System.Windows.Forms.RadioButton
        Me.RadioPerformanceLow = New System.Windows.Forms.RadioButton
        Me.RadioRenderOpenGl = New System.Windows.Forms.RadioButton
        Me.TextureCountLabel = New System.Windows.Forms.Label
        Me.TextureCountTrackBar1 = New System.Windows.Forms.TrackBar
        Me.TextureCountTextLabel = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.CB_OCR_list = New System.Windows.Forms.ComboBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ButtonColourPicker = New System.Windows.Forms.Button
        Me.ButtonColour2 = New System.Windows.Forms.Button
        Me.ButtonColour3 = New System.Windows.Forms.Button
        Me.ButtonColour5 = New System.Windows.Forms.Button
        Me.ButtonColour8 = New System.Windows.Forms.Button
        Me.ButtonColour7 = New System.Windows.Forms.Button
        Me.ButtonColour6 = New System.Windows.Forms.Button
        Me.ButtonColour1 = New System.Windows.Forms.Button
        Me.ButtonColour10 = New System.Windows.Forms.Button
        Me.ButtonColour9 = New System.Windows.Forms.Button
        Me.ButtonColour12 = New System.Windows.Forms.Button
        Me.ButtonColour11 = New System.Windows.Forms.Button
        Me.ButtonColour4 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.ScrollPanel = New System.Windows.Forms.Panel
        Me.TLP_Licenses = New System.Windows.Forms.TableLayoutPanel
        Me.TLB_free = New System.Windows.Forms.TableLayoutPanel
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.CB_free3 = New System.Windows.Forms.CheckBox
        Me.CB_free2 = New System.Windows.Forms.CheckBox
        Me.CB_free1 = New System.Windows.Forms.CheckBox
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel_Icon_Licence_Professional = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TLP_Prof = New System.Windows.Forms.TableLayoutPanel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label_Prof = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.CB_prof_presenter = New System.Windows.Forms.CheckBox
        Me.CB_prof_PDFplus = New System.Windows.Forms.CheckBox
        Me.CB_prof_autoscan = New System.Windows.Forms.CheckBox
        Me.TLP_Basic = New System.Windows.Forms.TableLayoutPanel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.CB_basic_3 = New System.Windows.Forms.CheckBox
        Me.CB_basic_hide_ads = New System.Windows.Forms.CheckBox
        Me.CB_basic_multi_archive = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label_Basic = New System.Windows.Forms.Label
        Me.Panel_Icon_Licence_Basic = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel_Icon_Licence_Free = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.sceye_state_label = New System.Windows.Forms.Label
        Me.RichTextBox5 = New System.Windows.Forms.RichTextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Label_ConnectionState = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RB_SCAN_SOUND_OFF = New System.Windows.Forms.RadioButton
        Me.RB_SCAN_SOUND_ON = New System.Windows.Forms.RadioButton
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.HotFolderSelectBtn = New System.Windows.Forms.Button
        Me.HotFolderPathEdit = New System.Windows.Forms.TextBox
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.ListBoxTwainSource = New System.Windows.Forms.ListBox
        Me.ColorDialog = New System.Windows.Forms.ColorDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.TextureCountTrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.ScrollPanel.SuspendLayout()
        Me.TLP_Licenses.SuspendLayout()
        Me.TLB_free.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel_Icon_Licence_Professional.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TLP_Prof.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TLP_Basic.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel_Icon_Licence_Basic.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Icon_Licence_Free.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(555, 470)
        Me.TabControl1.TabIndex = 0
        'TabPage1
        Me.TabPage1.Controls.Add(Me.RichTextBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(547, 444)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        'RichTextBox4
        Me.RichTextBox4.Location = New System.Drawing.Point(291, 286)
        Me.RichTextBox4.Name = "RichTextBox4"
        Me.RichTextBox4.Size = New System.Drawing.Size(249, 10)
        Me.RichTextBox4.TabIndex = 130
        Me.RichTextBox4.Text = resources.GetString("RichTextBox4.Text")
        Me.RichTextBox4.Visible = False
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.Label4)
        Me.GroupBox9.Controls.Add(Me.Label3)
        Me.GroupBox9.Controls.Add(Me.Label2)
        Me.GroupBox9.Controls.Add(Me.CheckBox3)
        Me.GroupBox9.Controls.Add(Me.CheckBox2)
        Me.GroupBox9.Controls.Add(Me.CheckBox1)
        Me.GroupBox9.Location = New System.Drawing.Point(290, 140)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(249, 140)
        Me.GroupBox9.TabIndex = 129
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Options - Main Archive"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(27, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(215, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "monthly download  - coming with version 1.1"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(27, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(177, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "show/hide - coming with version 1.1"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(27, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(177, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "show/hide - coming with version 1.1"
        'CheckBox3
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Enabled = False
        Me.CheckBox3.Location = New System.Drawing.Point(10, 60)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(230, 17)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "Update / Upgrade notification (yellow label)"
        Me.CheckBox3.UseVisualStyleBackColor = True
        'CheckBox2
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.Location = New System.Drawing.Point(10, 100)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(201, 17)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "Ads && external notifications (red label)"
        Me.CheckBox2.UseVisualStyleBackColor = True
        'CheckBox1
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(10, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(170, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Tutorial documents (blue label)"
        Me.CheckBox1.UseVisualStyleBackColor = True
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.Label5)
        Me.GroupBox8.Controls.Add(Me.RadioRenderDirect3D)
        Me.GroupBox8.Controls.Add(Me.GroupBox13)
        Me.GroupBox8.Controls.Add(Me.RadioRenderOpenGl)
        Me.GroupBox8.Controls.Add(Me.TextureCountLabel)
        Me.GroupBox8.Controls.Add(Me.TextureCountTrackBar1)
        Me.GroupBox8.Controls.Add(Me.TextureCountTextLabel)
        Me.GroupBox8.Location = New System.Drawing.Point(20, 300)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(519, 130)
        Me.GroupBox8.TabIndex = 128
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "3D Sphere"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 111)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(183, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "*Restart of the application is required!"
        'RadioRenderDirect3D
        Me.RadioRenderDirect3D.AutoSize = True
        Me.RadioRenderDirect3D.Location = New System.Drawing.Point(13, 85)
        Me.RadioRenderDirect3D.Name = "RadioRenderDirect3D"
        Me.RadioRenderDirect3D.Size = New System.Drawing.Size(147, 17)
        Me.RadioRenderDirect3D.TabIndex = 4
        Me.RadioRenderDirect3D.TabStop = True
        Me.RadioRenderDirect3D.Text = "Direct3D(recommended )*"
        Me.RadioRenderDirect3D.UseVisualStyleBackColor = True
        'GroupBox13
        Me.GroupBox13.Controls.Add(Me.RadioPerformanceHigh)
        Me.GroupBox13.Controls.Add(Me.RadioPerformanceMedium)
        Me.GroupBox13.Controls.Add(Me.RadioPerformanceLow)
        Me.GroupBox13.Location = New System.Drawing.Point(270, 19)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(240, 105)
        Me.GroupBox13.TabIndex = 3
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Graphics Performance"
        Me.GroupBox13.UseCompatibleTextRendering = True
        'RadioPerformanceHigh
        Me.RadioPerformanceHigh.AutoSize = True
        Me.RadioPerformanceHigh.Location = New System.Drawing.Point(7, 73)
        Me.RadioPerformanceHigh.Name = "RadioPerformanceHigh"
        Me.RadioPerformanceHigh.Size = New System.Drawing.Size(47, 17)
        Me.RadioPerformanceHigh.TabIndex = 2
        Me.RadioPerformanceHigh.TabStop = True
        Me.RadioPerformanceHigh.Text = "High"
        Me.RadioPerformanceHigh.UseVisualStyleBackColor = True
        'RadioPerformanceMedium
        Me.RadioPerformanceMedium.AutoSize = True
        Me.RadioPerformanceMedium.Location = New System.Drawing.Point(7, 50)
        Me.RadioPerformanceMedium.Name = "RadioPerformanceMedium"
        Me.RadioPerformanceMedium.Size = New System.Drawing.Size(62, 17)
        Me.RadioPerformanceMedium.TabIndex = 1
        Me.RadioPerformanceMedium.TabStop = True
        Me.RadioPerformanceMedium.Text = "Medium"
        Me.RadioPerformanceMedium.UseVisualStyleBackColor = True
        'RadioPerformanceLow
        Me.RadioPerformanceLow.AutoSize = True
        Me.RadioPerformanceLow.Location = New System.Drawing.Point(7, 27)
        Me.RadioPerformanceLow.Name = "RadioPerformanceLow"
        Me.RadioPerformanceLow.Size = New System.Drawing.Size(45, 17)
        Me.RadioPerformanceLow.TabIndex = 0
        Me.RadioPerformanceLow.TabStop = True
        Me.RadioPerformanceLow.Text = "Low"
        Me.RadioPerformanceLow.UseVisualStyleBackColor = True
        'RadioRenderOpenGl
        Me.RadioRenderOpenGl.AutoSize = True
        Me.RadioRenderOpenGl.Location = New System.Drawing.Point(166, 85)
        Me.RadioRenderOpenGl.Name = "RadioRenderOpenGl"
        Me.RadioRenderOpenGl.Size = New System.Drawing.Size(69, 17)
        Me.RadioRenderOpenGl.TabIndex = 3
        Me.RadioRenderOpenGl.TabStop = True
        Me.RadioRenderOpenGl.Text = "OpenGL*"
        Me.RadioRenderOpenGl.UseVisualStyleBackColor = True
        'TextureCountLabel
        Me.TextureCountLabel.AutoSize = True
        Me.TextureCountLabel.Location = New System.Drawing.Point(113, 18)
        Me.TextureCountLabel.Name = "TextureCountLabel"
        Me.TextureCountLabel.Size = New System.Drawing.Size(39, 13)
        Me.TextureCountLabel.TabIndex = 2
        Me.TextureCountLabel.Text = "Label2"
        'TextureCountTrackBar1
        Me.TextureCountTrackBar1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextureCountTrackBar1.Location = New System.Drawing.Point(10, 34)
        Me.TextureCountTrackBar1.Maximum = 500
        Me.TextureCountTrackBar1.Minimum = 5
        Me.TextureCountTrackBar1.Name = "TextureCountTrackBar1"
        Me.TextureCountTrackBar1.Size = New System.Drawing.Size(229, 45)
        Me.TextureCountTrackBar1.SmallChange = 5
        Me.TextureCountTrackBar1.TabIndex = 0
        Me.TextureCountTrackBar1.TickFrequency = 20
        Me.TextureCountTrackBar1.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TextureCountTrackBar1.Value = 40
        'TextureCountTextLabel
        Me.TextureCountTextLabel.AutoSize = True
        Me.TextureCountTextLabel.Location = New System.Drawing.Point(7, 18)
        Me.TextureCountTextLabel.Name = "TextureCountTextLabel"
        Me.TextureCountTextLabel.Size = New System.Drawing.Size(100, 13)
        Me.TextureCountTextLabel.TabIndex = 1
        Me.TextureCountTextLabel.Text = "Max Texture Count:"
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.CB_OCR_list)
        Me.GroupBox7.Location = New System.Drawing.Point(290, 20)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(249, 100)
        Me.GroupBox7.TabIndex = 127
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "OCR language (used for PDFplus)"
        'CB_OCR_list
        Me.CB_OCR_list.FormattingEnabled = True
        Me.CB_OCR_list.Location = New System.Drawing.Point(9, 30)
        Me.CB_OCR_list.Name = "CB_OCR_list"
        Me.CB_OCR_list.Size = New System.Drawing.Size(230, 21)
        Me.CB_OCR_list.TabIndex = 1
        Me.CB_OCR_list.Text = "english"
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.LinkLabel1)
        Me.GroupBox6.Controls.Add(Me.ComboBox1)
        Me.GroupBox6.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(250, 100)
        Me.GroupBox6.TabIndex = 126
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Language Setting"
        'LinkLabel1
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(6, 67)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(147, 13)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Update language files (online)"
        'ComboBox1
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(9, 30)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(230, 21)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Text = "english (more will come with version 1.1)"
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.ButtonColourPicker)
        Me.GroupBox3.Controls.Add(Me.ButtonColour2)
        Me.GroupBox3.Controls.Add(Me.ButtonColour3)
        Me.GroupBox3.Controls.Add(Me.ButtonColour5)
        Me.GroupBox3.Controls.Add(Me.ButtonColour8)
        Me.GroupBox3.Controls.Add(Me.ButtonColour7)
        Me.GroupBox3.Controls.Add(Me.ButtonColour6)
        Me.GroupBox3.Controls.Add(Me.ButtonColour1)
        Me.GroupBox3.Controls.Add(Me.ButtonColour10)
        Me.GroupBox3.Controls.Add(Me.ButtonColour9)
        Me.GroupBox3.Controls.Add(Me.ButtonColour12)
        Me.GroupBox3.Controls.Add(Me.ButtonColour11)
        Me.GroupBox3.Controls.Add(Me.ButtonColour4)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(20, 140)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(250, 140)
        Me.GroupBox3.TabIndex = 125
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Color-Theme"
        'ButtonColourPicker
        Me.ButtonColourPicker.BackgroundImage = CType(resources.GetObject("ButtonColourPicker.BackgroundImage"), System.Drawing.Image)
        Me.ButtonColourPicker.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonColourPicker.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonColourPicker.FlatAppearance.BorderSize = 2
        Me.ButtonColourPicker.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColourPicker.Location = New System.Drawing.Point(10, 100)
        Me.ButtonColourPicker.Name = "ButtonColourPicker"
        Me.ButtonColourPicker.Size = New System.Drawing.Size(230, 30)
        Me.ButtonColourPicker.TabIndex = 123
        Me.ButtonColourPicker.UseVisualStyleBackColor = False
        'ButtonColour2
        Me.ButtonColour2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ButtonColour2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonColour2.FlatAppearance.BorderSize = 2
        Me.ButtonColour2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColour2.Location = New System.Drawing.Point(50, 20)
        Me.ButtonColour2.Name = "ButtonColour2"
        Me.ButtonColour2.Size = New System.Drawing.Size(30, 30)
        Me.ButtonColour2.TabIndex = 122
        Me.ButtonColour2.UseVisualStyleBackColor = False
        'ButtonColour3
        Me.ButtonColour3.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.ButtonColour3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonColour3.FlatAppearance.BorderSize = 2
        Me.ButtonColour3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColour3.Location = New System.Drawing.Point(90, 20)
        Me.ButtonColour3.Name = "ButtonColour3"
        Me.ButtonColour3.Size = New System.Drawing.Size(30, 30)
        Me.ButtonColour3.TabIndex = 121
        Me.ButtonColour3.UseVisualStyleBackColor = False
        'ButtonColour5
        Me.ButtonColour5.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(5, Byte), Integer))
        Me.ButtonColour5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonColour5.FlatAppearance.BorderSize = 2
        Me.ButtonColour5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColour5.Location = New System.Drawing.Point(170, 20)
        Me.ButtonColour5.Name = "ButtonColour5"
        Me.ButtonColour5.Size = New System.Drawing.Size(30, 30)
        Me.ButtonColour5.TabIndex = 112
        Me.ButtonColour5.UseVisualStyleBackColor = False
        'ButtonColour8
        Me.ButtonColour8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.ButtonColour8.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonColour8.FlatAppearance.BorderSize = 2
        Me.ButtonColour8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColour8.Location = New System.Drawing.Point(50, 60)
        Me.ButtonColour8.Name = "ButtonColour8"
        Me.ButtonColour8.Size = New System.Drawing.Size(30, 30)
        Me.ButtonColour8.TabIndex = 111
        Me.ButtonColour8.UseVisualStyleBackColor = False
        'ButtonColour7
        Me.ButtonColour7.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonColour7.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonColour7.FlatAppearance.BorderSize = 2
        Me.ButtonColour7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColour7.Location = New System.Drawing.Point(10, 60)
        Me.ButtonColour7.Name = "ButtonColour7"
        Me.ButtonColour7.Size = New System.Drawing.Size(30, 30)
        Me.ButtonColour7.TabIndex = 118
        Me.ButtonColour7.UseVisualStyleBackColor = False
        'ButtonColour6
        Me.ButtonColour6.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ButtonColour6.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonColour6.FlatAppearance.BorderSize = 2
        Me.ButtonColour6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColour6.Location = New System.Drawing.Point(210, 20)
        Me.ButtonColour6.Name = "ButtonColour6"
        Me.ButtonColour6.Size = New System.Drawing.Size(30, 30)
        Me.ButtonColour6.TabIndex = 119
        Me.ButtonColour6.UseVisualStyleBackColor = False
        'ButtonColour1
        Me.ButtonColour1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.ButtonColour1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonColour1.FlatAppearance.BorderSize = 2
        Me.ButtonColour1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColour1.Location = New System.Drawing.Point(10, 20)
        Me.ButtonColour1.Name = "ButtonColour1"
        Me.ButtonColour1.Size = New System.Drawing.Size(30, 30)
        Me.ButtonColour1.TabIndex = 120
        Me.ButtonColour1.UseVisualStyleBackColor = False
        'ButtonColour10
        Me.ButtonColour10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.ButtonColour10.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonColour10.FlatAppearance.BorderSize = 2
        Me.ButtonColour10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColour10.Location = New System.Drawing.Point(130, 60)
        Me.ButtonColour10.Name = "ButtonColour10"
        Me.ButtonColour10.Size = New System.Drawing.Size(30, 30)
        Me.ButtonColour10.TabIndex = 113
        Me.ButtonColour10.UseVisualStyleBackColor = False
        'ButtonColour9
        Me.ButtonColour9.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.ButtonColour9.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonColour9.FlatAppearance.BorderSize = 2
        Me.ButtonColour9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColour9.Location = New System.Drawing.Point(90, 60)
        Me.ButtonColour9.Name = "ButtonColour9"
        Me.ButtonColour9.Size = New System.Drawing.Size(30, 30)
        Me.ButtonColour9.TabIndex = 114
        Me.ButtonColour9.UseVisualStyleBackColor = False
        'ButtonColour12
        Me.ButtonColour12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ButtonColour12.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonColour12.FlatAppearance.BorderSize = 2
        Me.ButtonColour12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColour12.Location = New System.Drawing.Point(210, 60)
        Me.ButtonColour12.Name = "ButtonColour12"
        Me.ButtonColour12.Size = New System.Drawing.Size(30, 30)
        Me.ButtonColour12.TabIndex = 117
        Me.ButtonColour12.UseVisualStyleBackColor = False
        'ButtonColour11
        Me.ButtonColour11.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonColour11.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonColour11.FlatAppearance.BorderSize = 2
        Me.ButtonColour11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColour11.Location = New System.Drawing.Point(170, 60)
        Me.ButtonColour11.Name = "ButtonColour11"
        Me.ButtonColour11.Size = New System.Drawing.Size(30, 30)
        Me.ButtonColour11.TabIndex = 116
        Me.ButtonColour11.UseVisualStyleBackColor = False
        'ButtonColour4
        Me.ButtonColour4.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(13, Byte), Integer), CType(CType(7, Byte), Integer))
        Me.ButtonColour4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonColour4.FlatAppearance.BorderSize = 2
        Me.ButtonColour4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonColour4.Location = New System.Drawing.Point(130, 20)
        Me.ButtonColour4.Name = "ButtonColour4"
        Me.ButtonColour4.Size = New System.Drawing.Size(30, 30)
        Me.ButtonColour4.TabIndex = 115
        Me.ButtonColour4.UseVisualStyleBackColor = False
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 208)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 0
        'TabPage3
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(547, 444)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "License Details"
        Me.TabPage3.UseVisualStyleBackColor = True
        'TableLayoutPanel2
        Me.TableLayoutPanel2.AutoScroll = True
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.ScrollPanel, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel7, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(547, 444)
        Me.TableLayoutPanel2.TabIndex = 6
        'ScrollPanel
        Me.ScrollPanel.AutoScroll = True
        Me.ScrollPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ScrollPanel.Controls.Add(Me.TLP_Licenses)
        Me.ScrollPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ScrollPanel.Location = New System.Drawing.Point(3, 93)
        Me.ScrollPanel.Name = "ScrollPanel"
        Me.ScrollPanel.Size = New System.Drawing.Size(541, 348)
        Me.ScrollPanel.TabIndex = 6
        'TLP_Licenses
        Me.TLP_Licenses.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Licenses.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TLP_Licenses.ColumnCount = 2
        Me.TLP_Licenses.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TLP_Licenses.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_Licenses.Controls.Add(Me.TLB_free, 1, 0)
        Me.TLP_Licenses.Controls.Add(Me.Panel_Icon_Licence_Professional, 0, 2)
        Me.TLP_Licenses.Controls.Add(Me.TLP_Prof, 1, 2)
        Me.TLP_Licenses.Controls.Add(Me.TLP_Basic, 1, 1)
        Me.TLP_Licenses.Controls.Add(Me.Panel_Icon_Licence_Basic, 0, 1)
        Me.TLP_Licenses.Controls.Add(Me.Panel_Icon_Licence_Free, 0, 0)
        Me.TLP_Licenses.Location = New System.Drawing.Point(3, 3)
        Me.TLP_Licenses.Name = "TLP_Licenses"
        Me.TLP_Licenses.RowCount = 3
        Me.TLP_Licenses.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 111.0!))
        Me.TLP_Licenses.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 111.0!))
        Me.TLP_Licenses.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 111.0!))
        Me.TLP_Licenses.Size = New System.Drawing.Size(535, 340)
        Me.TLP_Licenses.TabIndex = 0
        'TLB_free
        Me.TLB_free.AutoSize = True
        Me.TLB_free.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLB_free.ColumnCount = 1
        Me.TLB_free.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLB_free.Controls.Add(Me.Panel12, 0, 1)
        Me.TLB_free.Controls.Add(Me.Panel13, 0, 1)
        Me.TLB_free.Controls.Add(Me.Label13, 0, 0)
        Me.TLB_free.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLB_free.Location = New System.Drawing.Point(85, 4)
        Me.TLB_free.Name = "TLB_free"
        Me.TLB_free.RowCount = 2
        Me.TLB_free.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLB_free.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TLB_free.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TLB_free.Size = New System.Drawing.Size(446, 105)
        Me.TLB_free.TabIndex = 3
        'Panel12
        Me.Panel12.Controls.Add(Me.CB_free3)
        Me.Panel12.Controls.Add(Me.CB_free2)
        Me.Panel12.Controls.Add(Me.CB_free1)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(8, 20)
        Me.Panel12.Margin = New System.Windows.Forms.Padding(8, 0, 3, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(435, 60)
        Me.Panel12.TabIndex = 4
        'CB_free3
        Me.CB_free3.AutoSize = True
        Me.CB_free3.Enabled = False
        Me.CB_free3.Location = New System.Drawing.Point(0, 39)
        Me.CB_free3.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.CB_free3.Name = "CB_free3"
        Me.CB_free3.Size = New System.Drawing.Size(299, 17)
        Me.CB_free3.TabIndex = 2
        Me.CB_free3.Text = "Show or hide tutorial and notifications (available with v1.1)"
        Me.CB_free3.UseVisualStyleBackColor = True
        'CB_free2
        Me.CB_free2.AutoSize = True
        Me.CB_free2.Enabled = False
        Me.CB_free2.Location = New System.Drawing.Point(0, 20)
        Me.CB_free2.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.CB_free2.Name = "CB_free2"
        Me.CB_free2.Size = New System.Drawing.Size(176, 17)
        Me.CB_free2.TabIndex = 1
        Me.CB_free2.Text = "One click PDFs for Print && Email"
        Me.CB_free2.UseVisualStyleBackColor = True
        'CB_free1
        Me.CB_free1.AutoSize = True
        Me.CB_free1.Enabled = False
        Me.CB_free1.Location = New System.Drawing.Point(0, 1)
        Me.CB_free1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.CB_free1.Name = "CB_free1"
        Me.CB_free1.Size = New System.Drawing.Size(206, 17)
        Me.CB_free1.TabIndex = 0
        Me.CB_free1.Text = "Multi Input (Twain-support && Hotfolder)"
        Me.CB_free1.UseVisualStyleBackColor = True
        'Panel13
        Me.Panel13.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel13.Controls.Add(Me.Label12)
        Me.Panel13.Controls.Add(Me.Button6)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(8, 80)
        Me.Panel13.Margin = New System.Windows.Forms.Padding(8, 0, 3, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(435, 25)
        Me.Panel13.TabIndex = 2
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(0, 6)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "free of charge"
        'Button6
        Me.Button6.Location = New System.Drawing.Point(330, 0)
        Me.Button6.Margin = New System.Windows.Forms.Padding(0)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 25)
        Me.Button6.TabIndex = 0
        Me.Button6.Text = "Register / Free ..."
        Me.Button6.UseVisualStyleBackColor = True
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(0, 0)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 20)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Free"
        'Panel_Icon_Licence_Professional
        Me.Panel_Icon_Licence_Professional.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_Icon_Licence_Professional.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel_Icon_Licence_Professional.Controls.Add(Me.PictureBox3)
        Me.Panel_Icon_Licence_Professional.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Icon_Licence_Professional.Location = New System.Drawing.Point(4, 228)
        Me.Panel_Icon_Licence_Professional.Name = "Panel_Icon_Licence_Professional"
        Me.Panel_Icon_Licence_Professional.Size = New System.Drawing.Size(74, 108)
        Me.Panel_Icon_Licence_Professional.TabIndex = 5
        'PictureBox3
        Me.PictureBox3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(5, 18)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        'TLP_Prof
        Me.TLP_Prof.AutoSize = True
        Me.TLP_Prof.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Prof.ColumnCount = 1
        Me.TLP_Prof.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_Prof.Controls.Add(Me.Panel5, 0, 2)
        Me.TLP_Prof.Controls.Add(Me.Label_Prof, 0, 0)
        Me.TLP_Prof.Controls.Add(Me.Panel8, 0, 1)
        Me.TLP_Prof.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLP_Prof.Location = New System.Drawing.Point(85, 228)
        Me.TLP_Prof.Name = "TLP_Prof"
        Me.TLP_Prof.RowCount = 3
        Me.TLP_Prof.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLP_Prof.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TLP_Prof.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TLP_Prof.Size = New System.Drawing.Size(446, 108)
        Me.TLP_Prof.TabIndex = 4
        'Panel5
        Me.Panel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(8, 80)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(8, 0, 3, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(435, 30)
        Me.Panel5.TabIndex = 2
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(0, 6)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(329, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "just for sceye-users - with v1.1 this will become available for any user"
        'Button2
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(330, 0)
        Me.Button2.Margin = New System.Windows.Forms.Padding(0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 25)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Register / Buy ..."
        Me.Button2.UseVisualStyleBackColor = True
        'Label_Prof
        Me.Label_Prof.AutoSize = True
        Me.Label_Prof.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Prof.Location = New System.Drawing.Point(0, 0)
        Me.Label_Prof.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label_Prof.Name = "Label_Prof"
        Me.Label_Prof.Size = New System.Drawing.Size(96, 20)
        Me.Label_Prof.TabIndex = 1
        Me.Label_Prof.Text = "Professional"
        'Panel8
        Me.Panel8.Controls.Add(Me.CB_prof_presenter)
        Me.Panel8.Controls.Add(Me.CB_prof_PDFplus)
        Me.Panel8.Controls.Add(Me.CB_prof_autoscan)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(8, 20)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(8, 0, 3, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(435, 60)
        Me.Panel8.TabIndex = 3
        'CB_prof_presenter
        Me.CB_prof_presenter.AutoSize = True
        Me.CB_prof_presenter.Enabled = False
        Me.CB_prof_presenter.Location = New System.Drawing.Point(0, 39)
        Me.CB_prof_presenter.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.CB_prof_presenter.Name = "CB_prof_presenter"
        Me.CB_prof_presenter.Size = New System.Drawing.Size(303, 17)
        Me.CB_prof_presenter.TabIndex = 2
        Me.CB_prof_presenter.Text = "sceye-Presenter (allows to use sceye as presenter solution)"
        Me.CB_prof_presenter.UseVisualStyleBackColor = True
        'CB_prof_PDFplus
        Me.CB_prof_PDFplus.AutoSize = True
        Me.CB_prof_PDFplus.Enabled = False
        Me.CB_prof_PDFplus.Location = New System.Drawing.Point(0, 20)
        Me.CB_prof_PDFplus.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.CB_prof_PDFplus.Name = "CB_prof_PDFplus"
        Me.CB_prof_PDFplus.Size = New System.Drawing.Size(280, 17)
        Me.CB_prof_PDFplus.TabIndex = 1
        Me.CB_prof_PDFplus.Text = "PDFplus to create searchable PDFs (embedded OCR)"
        Me.CB_prof_PDFplus.UseVisualStyleBackColor = True
        'CB_prof_autoscan
        Me.CB_prof_autoscan.AutoSize = True
        Me.CB_prof_autoscan.Enabled = False
        Me.CB_prof_autoscan.Location = New System.Drawing.Point(0, 1)
        Me.CB_prof_autoscan.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.CB_prof_autoscan.Name = "CB_prof_autoscan"
        Me.CB_prof_autoscan.Size = New System.Drawing.Size(161, 17)
        Me.CB_prof_autoscan.TabIndex = 0
        Me.CB_prof_autoscan.Text = "sceye-Autoscan (sceye only)"
        Me.CB_prof_autoscan.UseVisualStyleBackColor = True
        'TLP_Basic
        Me.TLP_Basic.AutoSize = True
        Me.TLP_Basic.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Basic.ColumnCount = 1
        Me.TLP_Basic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_Basic.Controls.Add(Me.Panel9, 0, 1)
        Me.TLP_Basic.Controls.Add(Me.Panel3, 0, 1)
        Me.TLP_Basic.Controls.Add(Me.Label_Basic, 0, 0)
        Me.TLP_Basic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLP_Basic.Location = New System.Drawing.Point(85, 116)
        Me.TLP_Basic.Name = "TLP_Basic"
        Me.TLP_Basic.RowCount = 2
        Me.TLP_Basic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLP_Basic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TLP_Basic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TLP_Basic.Size = New System.Drawing.Size(446, 105)
        Me.TLP_Basic.TabIndex = 2
        'Panel9
        Me.Panel9.Controls.Add(Me.CB_basic_3)
        Me.Panel9.Controls.Add(Me.CB_basic_hide_ads)
        Me.Panel9.Controls.Add(Me.CB_basic_multi_archive)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(8, 20)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(8, 0, 3, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(435, 60)
        Me.Panel9.TabIndex = 4
        'CB_basic_3
        Me.CB_basic_3.AutoSize = True
        Me.CB_basic_3.Enabled = False
        Me.CB_basic_3.Location = New System.Drawing.Point(0, 39)
        Me.CB_basic_3.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.CB_basic_3.Name = "CB_basic_3"
        Me.CB_basic_3.Size = New System.Drawing.Size(395, 17)
        Me.CB_basic_3.TabIndex = 2
        Me.CB_basic_3.Text = "Delete Advertisements - enable / disable download of ads (available with v1.1)"
        Me.CB_basic_3.UseVisualStyleBackColor = True
        'CB_basic_hide_ads
        Me.CB_basic_hide_ads.AutoSize = True
        Me.CB_basic_hide_ads.Checked = True
        Me.CB_basic_hide_ads.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_basic_hide_ads.Enabled = False
        Me.CB_basic_hide_ads.Location = New System.Drawing.Point(0, 20)
        Me.CB_basic_hide_ads.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.CB_basic_hide_ads.Name = "CB_basic_hide_ads"
        Me.CB_basic_hide_ads.Size = New System.Drawing.Size(373, 17)
        Me.CB_basic_hide_ads.TabIndex = 1
        Me.CB_basic_hide_ads.Text = "Autoname - create automatically filenames by various rules (free until v1.1)"
        Me.CB_basic_hide_ads.UseVisualStyleBackColor = True
        'CB_basic_multi_archive
        Me.CB_basic_multi_archive.AutoSize = True
        Me.CB_basic_multi_archive.Enabled = False
        Me.CB_basic_multi_archive.Location = New System.Drawing.Point(0, 1)
        Me.CB_basic_multi_archive.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.CB_basic_multi_archive.Name = "CB_basic_multi_archive"
        Me.CB_basic_multi_archive.Size = New System.Drawing.Size(400, 17)
        Me.CB_basic_multi_archive.TabIndex = 0
        Me.CB_basic_multi_archive.Text = "Create multiple folders with unlimited documents and pages (available with v1.1)"
        Me.CB_basic_multi_archive.UseVisualStyleBackColor = True
        'Panel3
        Me.Panel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(8, 80)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(8, 0, 3, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(435, 25)
        Me.Panel3.TabIndex = 2
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(0, 6)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(202, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "these options become available with v1.1"
        'Button1
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(330, 0)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 25)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Register / Buy ..."
        Me.Button1.UseVisualStyleBackColor = True
        'Label_Basic
        Me.Label_Basic.AutoSize = True
        Me.Label_Basic.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Basic.Location = New System.Drawing.Point(0, 0)
        Me.Label_Basic.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label_Basic.Name = "Label_Basic"
        Me.Label_Basic.Size = New System.Drawing.Size(48, 20)
        Me.Label_Basic.TabIndex = 1
        Me.Label_Basic.Text = "Basic"
        'Panel_Icon_Licence_Basic
        Me.Panel_Icon_Licence_Basic.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_Icon_Licence_Basic.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel_Icon_Licence_Basic.Controls.Add(Me.PictureBox2)
        Me.Panel_Icon_Licence_Basic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Icon_Licence_Basic.Location = New System.Drawing.Point(4, 116)
        Me.Panel_Icon_Licence_Basic.Name = "Panel_Icon_Licence_Basic"
        Me.Panel_Icon_Licence_Basic.Size = New System.Drawing.Size(74, 105)
        Me.Panel_Icon_Licence_Basic.TabIndex = 3
        'PictureBox2
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(5, 18)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        'Panel_Icon_Licence_Free
        Me.Panel_Icon_Licence_Free.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_Icon_Licence_Free.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel_Icon_Licence_Free.Controls.Add(Me.PictureBox1)
        Me.Panel_Icon_Licence_Free.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Icon_Licence_Free.Location = New System.Drawing.Point(4, 4)
        Me.Panel_Icon_Licence_Free.Name = "Panel_Icon_Licence_Free"
        Me.Panel_Icon_Licence_Free.Size = New System.Drawing.Size(74, 105)
        Me.Panel_Icon_Licence_Free.TabIndex = 1
        'PictureBox1
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        'Panel7
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel7.Controls.Add(Me.sceye_state_label)
        Me.Panel7.Controls.Add(Me.RichTextBox5)
        Me.Panel7.Controls.Add(Me.Button3)
        Me.Panel7.Controls.Add(Me.LinkLabel2)
        Me.Panel7.Controls.Add(Me.Label_ConnectionState)
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Controls.Add(Me.PictureBox4)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(6, 6)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(535, 78)
        Me.Panel7.TabIndex = 7
        'sceye_state_label
        Me.sceye_state_label.AutoSize = True
        Me.sceye_state_label.Location = New System.Drawing.Point(89, 26)
        Me.sceye_state_label.Name = "sceye_state_label"
        Me.sceye_state_label.Size = New System.Drawing.Size(0, 13)
        Me.sceye_state_label.TabIndex = 7
        Me.sceye_state_label.Visible = False
        'RichTextBox5
        Me.RichTextBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RichTextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox5.ForeColor = System.Drawing.Color.Gray
        Me.RichTextBox5.Location = New System.Drawing.Point(91, 26)
        Me.RichTextBox5.Name = "RichTextBox5"
        Me.RichTextBox5.Size = New System.Drawing.Size(329, 43)
        Me.RichTextBox5.TabIndex = 6
        Me.RichTextBox5.Text = "sceyeX - 10 Megapixel " & Global.Microsoft.VisualBasic.ChrW(10) & "including PRIME-light" & Global.Microsoft.VisualBasic.ChrW(10) & "including sceye-Pro" & _
            "tection"
        'Button3
        Me.Button3.Location = New System.Drawing.Point(426, 44)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 25)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "Update license"
        Me.Button3.UseVisualStyleBackColor = True
        'LinkLabel2
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(335, 9)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(191, 13)
        Me.LinkLabel2.TabIndex = 4
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Upgrades and details about your sceye"
        Me.LinkLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label_ConnectionState
        Me.Label_ConnectionState.AutoSize = True
        Me.Label_ConnectionState.Location = New System.Drawing.Point(152, 9)
        Me.Label_ConnectionState.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label_ConnectionState.Name = "Label_ConnectionState"
        Me.Label_ConnectionState.Size = New System.Drawing.Size(76, 13)
        Me.Label_ConnectionState.TabIndex = 3
        Me.Label_ConnectionState.Text = "not connected"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(88, 5)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 20)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "sceye:"
        'PictureBox4
        Me.PictureBox4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox4.BackColor = System.Drawing.Color.DarkGray
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(12, 7)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox4.TabIndex = 1
        Me.PictureBox4.TabStop = False
        'TabPage2
        Me.TabPage2.Controls.Add(Me.GroupBox12)
        Me.TabPage2.Controls.Add(Me.GroupBox11)
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(547, 444)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Sceye Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        'GroupBox12
        Me.GroupBox12.Controls.Add(Me.Label11)
        Me.GroupBox12.Controls.Add(Me.Label10)
        Me.GroupBox12.Controls.Add(Me.TrackBar1)
        Me.GroupBox12.Location = New System.Drawing.Point(27, 287)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(512, 127)
        Me.GroupBox12.TabIndex = 5
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Automatic snapshot delay"
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(433, 98)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "long delay"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 98)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "short delay"
        'TrackBar1
        Me.TrackBar1.Location = New System.Drawing.Point(18, 41)
        Me.TrackBar1.Minimum = 1
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(470, 45)
        Me.TrackBar1.TabIndex = 0
        Me.TrackBar1.Value = 1
        'GroupBox11
        Me.GroupBox11.Controls.Add(Me.RadioButton5)
        Me.GroupBox11.Controls.Add(Me.RadioButton6)
        Me.GroupBox11.Location = New System.Drawing.Point(291, 149)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(249, 80)
        Me.GroupBox11.TabIndex = 4
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Image optimization"
        'RadioButton5
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(7, 48)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(79, 17)
        Me.RadioButton5.TabIndex = 3
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Best quality"
        Me.RadioButton5.UseVisualStyleBackColor = True
        'RadioButton6
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(7, 20)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(99, 17)
        Me.RadioButton6.TabIndex = 2
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "Fast processing"
        Me.RadioButton6.UseVisualStyleBackColor = True
        'GroupBox10
        Me.GroupBox10.Controls.Add(Me.RadioButton4)
        Me.GroupBox10.Controls.Add(Me.RadioButton3)
        Me.GroupBox10.Location = New System.Drawing.Point(20, 149)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(250, 80)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Frequency of the power environment"
        'RadioButton4
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(7, 48)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(126, 17)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "60 Hz (north america)"
        Me.RadioButton4.UseVisualStyleBackColor = True
        'RadioButton3
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(7, 20)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(216, 17)
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "50 Hz (Europe / Asia / Africa / Australia)"
        Me.RadioButton3.UseVisualStyleBackColor = True
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 80)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bookmode"
        'RadioButton2
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Enabled = False
        Me.RadioButton2.Location = New System.Drawing.Point(7, 48)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(151, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Arabic, Asian: Right to Left"
        Me.RadioButton2.UseVisualStyleBackColor = True
        'RadioButton1
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Enabled = False
        Me.RadioButton1.Location = New System.Drawing.Point(7, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(112, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Latin: Left to Right"
        Me.RadioButton1.UseVisualStyleBackColor = True
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.RB_SCAN_SOUND_OFF)
        Me.GroupBox2.Controls.Add(Me.RB_SCAN_SOUND_ON)
        Me.GroupBox2.Location = New System.Drawing.Point(290, 20)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(250, 80)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Scansound"
        'RB_SCAN_SOUND_OFF
        Me.RB_SCAN_SOUND_OFF.AutoSize = True
        Me.RB_SCAN_SOUND_OFF.Location = New System.Drawing.Point(161, 34)
        Me.RB_SCAN_SOUND_OFF.Name = "RB_SCAN_SOUND_OFF"
        Me.RB_SCAN_SOUND_OFF.Size = New System.Drawing.Size(39, 17)
        Me.RB_SCAN_SOUND_OFF.TabIndex = 1
        Me.RB_SCAN_SOUND_OFF.Text = "Off"
        Me.RB_SCAN_SOUND_OFF.UseVisualStyleBackColor = True
        'RB_SCAN_SOUND_ON
        Me.RB_SCAN_SOUND_ON.AutoSize = True
        Me.RB_SCAN_SOUND_ON.Checked = True
        Me.RB_SCAN_SOUND_ON.Location = New System.Drawing.Point(41, 34)
        Me.RB_SCAN_SOUND_ON.Name = "RB_SCAN_SOUND_ON"
        Me.RB_SCAN_SOUND_ON.Size = New System.Drawing.Size(39, 17)
        Me.RB_SCAN_SOUND_ON.TabIndex = 0
        Me.RB_SCAN_SOUND_ON.TabStop = True
        Me.RB_SCAN_SOUND_ON.Text = "On"
        Me.RB_SCAN_SOUND_ON.UseVisualStyleBackColor = True
        'TabPage4
        Me.TabPage4.Controls.Add(Me.RichTextBox1)
        Me.TabPage4.Controls.Add(Me.GroupBox4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(547, 444)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Hotfolder"
        Me.TabPage4.UseVisualStyleBackColor = True
        'RichTextBox1
        Me.RichTextBox1.BackColor = System.Drawing.Color.White
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Location = New System.Drawing.Point(50, 152)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(412, 158)
        Me.RichTextBox1.TabIndex = 2
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        'GroupBox4
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox4.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox4.MinimumSize = New System.Drawing.Size(0, 60)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(514, 60)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "HotFolder"
        'TableLayoutPanel1
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.HotFolderSelectBtn, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.HotFolderPathEdit, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 19)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(500, 26)
        Me.TableLayoutPanel1.TabIndex = 2
        'HotFolderSelectBtn
        Me.HotFolderSelectBtn.Location = New System.Drawing.Point(403, 3)
        Me.HotFolderSelectBtn.Name = "HotFolderSelectBtn"
        Me.HotFolderSelectBtn.Size = New System.Drawing.Size(94, 20)
        Me.HotFolderSelectBtn.TabIndex = 1
        Me.HotFolderSelectBtn.Text = "select"
        Me.HotFolderSelectBtn.UseVisualStyleBackColor = True
        'HotFolderPathEdit
        Me.HotFolderPathEdit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HotFolderPathEdit.Location = New System.Drawing.Point(3, 3)
        Me.HotFolderPathEdit.Name = "HotFolderPathEdit"
        Me.HotFolderPathEdit.ReadOnly = True
        Me.HotFolderPathEdit.Size = New System.Drawing.Size(394, 20)
        Me.HotFolderPathEdit.TabIndex = 0
        'TabPage8
        Me.TabPage8.Controls.Add(Me.RichTextBox3)
        Me.TabPage8.Controls.Add(Me.RichTextBox2)
        Me.TabPage8.Controls.Add(Me.GroupBox5)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(547, 444)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Twain"
        Me.TabPage8.UseVisualStyleBackColor = True
        'RichTextBox3
        Me.RichTextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox3.Location = New System.Drawing.Point(136, 212)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(289, 145)
        Me.RichTextBox3.TabIndex = 8
        Me.RichTextBox3.Text = resources.GetString("RichTextBox3.Text")
        'RichTextBox2
        Me.RichTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox2.Location = New System.Drawing.Point(245, 39)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(289, 108)
        Me.RichTextBox2.TabIndex = 7
        Me.RichTextBox2.Text = "Description:" & Global.Microsoft.VisualBasic.ChrW(10) & "Select your prefered Twain-Scanner." & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10) & "With the shortcut Ctrl+A or the TWAIN-Button" & _
            " you can start a scan anytime."
        'GroupBox5
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.ListBoxTwainSource)
        Me.GroupBox5.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(209, 94)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "TWAIN source"
        Me.GroupBox5.UseCompatibleTextRendering = True
        'ListBoxTwainSource
        Me.ListBoxTwainSource.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxTwainSource.FormattingEnabled = True
        Me.ListBoxTwainSource.Location = New System.Drawing.Point(6, 19)
        Me.ListBoxTwainSource.Name = "ListBoxTwainSource"
        Me.ListBoxTwainSource.Size = New System.Drawing.Size(197, 56)
        Me.ListBoxTwainSource.TabIndex = 0
        'Global_Settings
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 471)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Global_Settings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.TextureCountTrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ScrollPanel.ResumeLayout(False)
        Me.TLP_Licenses.ResumeLayout(False)
        Me.TLP_Licenses.PerformLayout()
        Me.TLB_free.ResumeLayout(False)
        Me.TLB_free.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel_Icon_Licence_Professional.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TLP_Prof.ResumeLayout(False)
        Me.TLP_Prof.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.TLP_Basic.ResumeLayout(False)
        Me.TLP_Basic.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel_Icon_Licence_Basic.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Icon_Licence_Free.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

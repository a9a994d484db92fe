<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sceye_BookmodeDlg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sceye_BookmodeDlg))
        Me.TLP_Bookmode = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelBK2 = New System.Windows.Forms.Panel()
        Me.BookmodeText = New System.Windows.Forms.TextBox()
        Me.BookmodeTimerTextBox = New System.Windows.Forms.TextBox()
        Me.PanelBK3 = New System.Windows.Forms.Panel()
        Me.PanelBK4 = New System.Windows.Forms.Panel()
        Me.Sceye_VerticalSliderBookTime = New sceye_VerticalSlider()
        Me.PanelBK5 = New System.Windows.Forms.Panel()
        Me.ToggleButtonBookScan = New ToggleButton.ToggleButton()
        Me.ProgressBarBookTime = New System.Windows.Forms.ProgressBar()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TLP_Bookmode.SuspendLayout()
        Me.PanelBK2.SuspendLayout()
        Me.PanelBK3.SuspendLayout()
        Me.PanelBK4.SuspendLayout()
        Me.PanelBK5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TLP_Bookmode
        '
        Me.TLP_Bookmode.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_Bookmode.ColumnCount = 1
        Me.TLP_Bookmode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_Bookmode.Controls.Add(Me.PanelBK2, 0, 2)
        Me.TLP_Bookmode.Controls.Add(Me.PanelBK3, 0, 1)
        Me.TLP_Bookmode.Controls.Add(Me.PanelBK5, 0, 0)
        Me.TLP_Bookmode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLP_Bookmode.Location = New System.Drawing.Point(0, 0)
        Me.TLP_Bookmode.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_Bookmode.Name = "TLP_Bookmode"
        Me.TLP_Bookmode.RowCount = 3
        Me.TLP_Bookmode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TLP_Bookmode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP_Bookmode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TLP_Bookmode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLP_Bookmode.Size = New System.Drawing.Size(94, 661)
        Me.TLP_Bookmode.TabIndex = 11
        '
        'PanelBK2
        '
        Me.PanelBK2.BackColor = System.Drawing.Color.DimGray
        Me.PanelBK2.Controls.Add(Me.BookmodeText)
        Me.PanelBK2.Controls.Add(Me.BookmodeTimerTextBox)
        Me.PanelBK2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBK2.Location = New System.Drawing.Point(0, 601)
        Me.PanelBK2.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelBK2.Name = "PanelBK2"
        Me.PanelBK2.Size = New System.Drawing.Size(94, 60)
        Me.PanelBK2.TabIndex = 5
        '
        'BookmodeText
        '
        Me.BookmodeText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BookmodeText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BookmodeText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BookmodeText.ForeColor = System.Drawing.Color.White
        Me.BookmodeText.Location = New System.Drawing.Point(3, 9)
        Me.BookmodeText.Name = "BookmodeText"
        Me.BookmodeText.ReadOnly = True
        Me.BookmodeText.Size = New System.Drawing.Size(88, 13)
        Me.BookmodeText.TabIndex = 3
        Me.BookmodeText.Text = "delay"
        Me.BookmodeText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BookmodeTimerTextBox
        '
        Me.BookmodeTimerTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BookmodeTimerTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BookmodeTimerTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BookmodeTimerTextBox.ForeColor = System.Drawing.Color.White
        Me.BookmodeTimerTextBox.Location = New System.Drawing.Point(3, 28)
        Me.BookmodeTimerTextBox.Name = "BookmodeTimerTextBox"
        Me.BookmodeTimerTextBox.ReadOnly = True
        Me.BookmodeTimerTextBox.Size = New System.Drawing.Size(88, 13)
        Me.BookmodeTimerTextBox.TabIndex = 2
        Me.BookmodeTimerTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanelBK3
        '
        Me.PanelBK3.BackColor = System.Drawing.Color.DimGray
        Me.PanelBK3.Controls.Add(Me.PanelBK4)
        Me.PanelBK3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBK3.Location = New System.Drawing.Point(0, 100)
        Me.PanelBK3.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelBK3.Name = "PanelBK3"
        Me.PanelBK3.Size = New System.Drawing.Size(94, 501)
        Me.PanelBK3.TabIndex = 4
        '
        'PanelBK4
        '
        Me.PanelBK4.BackColor = System.Drawing.Color.DimGray
        Me.PanelBK4.Controls.Add(Me.Sceye_VerticalSliderBookTime)
        Me.PanelBK4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBK4.Location = New System.Drawing.Point(0, 0)
        Me.PanelBK4.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelBK4.Name = "PanelBK4"
        Me.PanelBK4.Size = New System.Drawing.Size(94, 501)
        Me.PanelBK4.TabIndex = 2
        '
        'Sceye_VerticalSliderBookTime
        '
        Me.Sceye_VerticalSliderBookTime.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sceye_VerticalSliderBookTime.BackColor = System.Drawing.Color.Transparent
        Me.Sceye_VerticalSliderBookTime.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sceye_VerticalSliderBookTime.ForeColor = System.Drawing.Color.Transparent
        Me.Sceye_VerticalSliderBookTime.Location = New System.Drawing.Point(30, 1)
        Me.Sceye_VerticalSliderBookTime.Margin = New System.Windows.Forms.Padding(0)
        Me.Sceye_VerticalSliderBookTime.Name = "Sceye_VerticalSliderBookTime"
        Me.Sceye_VerticalSliderBookTime.Size = New System.Drawing.Size(34, 502)
        Me.Sceye_VerticalSliderBookTime.TabIndex = 1
        '
        'PanelBK5
        '
        Me.PanelBK5.BackColor = System.Drawing.Color.DimGray
        Me.PanelBK5.Controls.Add(Me.ToggleButtonBookScan)
        Me.PanelBK5.Controls.Add(Me.ProgressBarBookTime)
        Me.PanelBK5.Controls.Add(Me.Button4)
        Me.PanelBK5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBK5.Location = New System.Drawing.Point(0, 0)
        Me.PanelBK5.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelBK5.Name = "PanelBK5"
        Me.PanelBK5.Size = New System.Drawing.Size(94, 100)
        Me.PanelBK5.TabIndex = 0
        '
        'ToggleButtonBookScan
        '
        Me.ToggleButtonBookScan.BackColor = System.Drawing.Color.Transparent
        Me.ToggleButtonBookScan.BackgroundImage = CType(resources.GetObject("ToggleButtonBookScan.BackgroundImage"), System.Drawing.Image)
        Me.ToggleButtonBookScan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ToggleButtonBookScan.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.ToggleButtonBookScan.FlatAppearance.BorderSize = 0
        Me.ToggleButtonBookScan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ToggleButtonBookScan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ToggleButtonBookScan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ToggleButtonBookScan.Font = New System.Drawing.Font("Tahoma", 9.01!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleButtonBookScan.ForeColor = System.Drawing.Color.White
        Me.ToggleButtonBookScan.Location = New System.Drawing.Point(25, 75)
        Me.ToggleButtonBookScan.Margin = New System.Windows.Forms.Padding(0)
        Me.ToggleButtonBookScan.Name = "ToggleButtonBookScan"
        Me.ToggleButtonBookScan.Size = New System.Drawing.Size(48, 23)
        Me.ToggleButtonBookScan.TabIndex = 128
        Me.ToggleButtonBookScan.UseVisualStyleBackColor = False
        '
        'ProgressBarBookTime
        '
        Me.ProgressBarBookTime.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ProgressBarBookTime.Location = New System.Drawing.Point(2, 62)
        Me.ProgressBarBookTime.Margin = New System.Windows.Forms.Padding(0)
        Me.ProgressBarBookTime.Name = "ProgressBarBookTime"
        Me.ProgressBarBookTime.Size = New System.Drawing.Size(90, 10)
        Me.ProgressBarBookTime.Step = 2
        Me.ProgressBarBookTime.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarBookTime.TabIndex = 120
        Me.ProgressBarBookTime.Visible = False
        '
        'Button4
        '
        Me.Button4.BackgroundImage = CType(resources.GetObject("Button4.BackgroundImage"), System.Drawing.Image)
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button4.Enabled = False
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(5, 8)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 50)
        Me.Button4.TabIndex = 127
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button4.UseVisualStyleBackColor = False
        '
        'sceye_BookmodeDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(94, 661)
        Me.Controls.Add(Me.TLP_Bookmode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(110, 700)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(110, 700)
        Me.Name = "sceye_BookmodeDlg"
        Me.Text = "Bookmode"
        Me.TopMost = True
        Me.TLP_Bookmode.ResumeLayout(False)
        Me.PanelBK2.ResumeLayout(False)
        Me.PanelBK2.PerformLayout()
        Me.PanelBK3.ResumeLayout(False)
        Me.PanelBK4.ResumeLayout(False)
        Me.PanelBK5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TLP_Bookmode As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelBK2 As System.Windows.Forms.Panel
    Friend WithEvents BookmodeText As System.Windows.Forms.TextBox
    Friend WithEvents BookmodeTimerTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PanelBK3 As System.Windows.Forms.Panel
    Friend WithEvents PanelBK4 As System.Windows.Forms.Panel
    Friend WithEvents Sceye_VerticalSliderBookTime As sceye_VerticalSlider
    Friend WithEvents PanelBK5 As System.Windows.Forms.Panel
    Friend WithEvents ToggleButtonBookScan As ToggleButton.ToggleButton
    Friend WithEvents ProgressBarBookTime As System.Windows.Forms.ProgressBar
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class

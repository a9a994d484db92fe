<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SphereControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolPanel = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabelExportDlg = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripProgressBarGeneralProgress = New System.Windows.Forms.ToolStripProgressBar()
        Me.PanelZoom = New System.Windows.Forms.Panel()
        Me.Sceye_VerticalScroller1 = New jaltaVel.sceye_VerticalScroller()
        Me.Sceye_VerticalSlider1 = New jaltaVel.sceye_VerticalSlider()
        Me.PanelSceyeSpherePanel = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.ToolPanel.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelZoom.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelZoom, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelSceyeSpherePanel, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1092, 656)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(121, Byte), Integer))
        Me.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(100, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(942, 656)
        Me.Panel2.TabIndex = 1
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.ToolPanel, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(942, 656)
        Me.TableLayoutPanel2.TabIndex = 3
        '
        'ToolPanel
        '
        Me.ToolPanel.Controls.Add(Me.ToolStrip1)
        Me.ToolPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolPanel.Location = New System.Drawing.Point(0, 0)
        Me.ToolPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolPanel.Name = "ToolPanel"
        Me.ToolPanel.Size = New System.Drawing.Size(942, 24)
        Me.ToolPanel.TabIndex = 2
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripLabel2, Me.ToolStripLabel3, Me.ToolStripLabelExportDlg, Me.ToolStripProgressBarGeneralProgress})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(942, 26)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.White
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(61, 23)
        Me.ToolStripLabel1.Text = "Filename: "
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(10, 23)
        Me.ToolStripLabel2.Text = " "
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.ForeColor = System.Drawing.Color.White
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(61, 23)
        Me.ToolStripLabel3.Text = "(Page 1/7)"
        '
        'ToolStripLabelExportDlg
        '
        Me.ToolStripLabelExportDlg.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabelExportDlg.ForeColor = System.Drawing.SystemColors.Control
        Me.ToolStripLabelExportDlg.IsLink = True
        Me.ToolStripLabelExportDlg.LinkColor = System.Drawing.Color.White
        Me.ToolStripLabelExportDlg.Name = "ToolStripLabelExportDlg"
        Me.ToolStripLabelExportDlg.Size = New System.Drawing.Size(35, 23)
        Me.ToolStripLabelExportDlg.Text = "More"
        Me.ToolStripLabelExportDlg.Visible = False
        '
        'ToolStripProgressBarGeneralProgress
        '
        Me.ToolStripProgressBarGeneralProgress.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripProgressBarGeneralProgress.Margin = New System.Windows.Forms.Padding(0, 8, 0, 7)
        Me.ToolStripProgressBarGeneralProgress.Name = "ToolStripProgressBarGeneralProgress"
        Me.ToolStripProgressBarGeneralProgress.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripProgressBarGeneralProgress.Size = New System.Drawing.Size(80, 11)
        Me.ToolStripProgressBarGeneralProgress.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ToolStripProgressBarGeneralProgress.Value = 40
        Me.ToolStripProgressBarGeneralProgress.Visible = False
        '
        'PanelZoom
        '
        Me.PanelZoom.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.PanelZoom.Controls.Add(Me.Sceye_VerticalScroller1)
        Me.PanelZoom.Controls.Add(Me.Sceye_VerticalSlider1)
        Me.PanelZoom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelZoom.Location = New System.Drawing.Point(1042, 0)
        Me.PanelZoom.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelZoom.Name = "PanelZoom"
        Me.PanelZoom.Size = New System.Drawing.Size(50, 656)
        Me.PanelZoom.TabIndex = 4
        '
        'Sceye_VerticalScroller1
        '
        Me.Sceye_VerticalScroller1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sceye_VerticalScroller1.Location = New System.Drawing.Point(5, 8)
        Me.Sceye_VerticalScroller1.Margin = New System.Windows.Forms.Padding(4)
        Me.Sceye_VerticalScroller1.Name = "Sceye_VerticalScroller1"
        Me.Sceye_VerticalScroller1.Size = New System.Drawing.Size(40, 648)
        Me.Sceye_VerticalScroller1.TabIndex = 1
        Me.Sceye_VerticalScroller1.Visible = False
        '
        'Sceye_VerticalSlider1
        '
        Me.Sceye_VerticalSlider1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sceye_VerticalSlider1.BackColor = System.Drawing.Color.Transparent
        Me.Sceye_VerticalSlider1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sceye_VerticalSlider1.ForeColor = System.Drawing.Color.Transparent
        Me.Sceye_VerticalSlider1.Location = New System.Drawing.Point(5, 8)
        Me.Sceye_VerticalSlider1.Margin = New System.Windows.Forms.Padding(0)
        Me.Sceye_VerticalSlider1.Name = "Sceye_VerticalSlider1"
        Me.Sceye_VerticalSlider1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sceye_VerticalSlider1.Size = New System.Drawing.Size(40, 648)
        Me.Sceye_VerticalSlider1.TabIndex = 0
        '
        'PanelSceyeSpherePanel
        '
        Me.PanelSceyeSpherePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSceyeSpherePanel.Location = New System.Drawing.Point(0, 0)
        Me.PanelSceyeSpherePanel.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelSceyeSpherePanel.Name = "PanelSceyeSpherePanel"
        Me.PanelSceyeSpherePanel.Size = New System.Drawing.Size(100, 656)
        Me.PanelSceyeSpherePanel.TabIndex = 5
        '
        'SphereControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "SphereControl"
        Me.Size = New System.Drawing.Size(1092, 656)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ToolPanel.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelZoom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolPanel As System.Windows.Forms.Panel
    Friend WithEvents PanelZoom As System.Windows.Forms.Panel
    Friend WithEvents Sceye_VerticalScroller1 As jaltaVel.sceye_VerticalScroller
    Friend WithEvents Sceye_VerticalSlider1 As jaltaVel.sceye_VerticalSlider
    Friend WithEvents PanelSceyeSpherePanel As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabelExportDlg As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripProgressBarGeneralProgress As System.Windows.Forms.ToolStripProgressBar

End Class

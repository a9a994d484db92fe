Partial Class Global_Settings
    Inherits System.Windows.Forms.Form

#Region "Vom Windows Form-Designer generierter Code"


    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TextureCountTextLabel As System.Windows.Forms.Label
    Friend WithEvents TextureCountTrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_SCAN_SOUND_OFF As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SCAN_SOUND_ON As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonColour2 As System.Windows.Forms.Button
    Friend WithEvents ButtonColour3 As System.Windows.Forms.Button
    Friend WithEvents ButtonColour5 As System.Windows.Forms.Button
    Friend WithEvents ButtonColour8 As System.Windows.Forms.Button
    Friend WithEvents ButtonColour7 As System.Windows.Forms.Button
    Friend WithEvents ButtonColour6 As System.Windows.Forms.Button
    Friend WithEvents ButtonColour1 As System.Windows.Forms.Button
    Friend WithEvents ButtonColour10 As System.Windows.Forms.Button
    Friend WithEvents ButtonColour9 As System.Windows.Forms.Button
    Friend WithEvents ButtonColour12 As System.Windows.Forms.Button
    Friend WithEvents ButtonColour11 As System.Windows.Forms.Button
    Friend WithEvents ButtonColour4 As System.Windows.Forms.Button
    Friend WithEvents ButtonColourPicker As System.Windows.Forms.Button
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents HotFolderSelectBtn As System.Windows.Forms.Button
    Friend WithEvents HotFolderPathEdit As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBoxTwainSource As System.Windows.Forms.ListBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents CB_OCR_list As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents TextureCountLabel As System.Windows.Forms.Label
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox3 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ScrollPanel As System.Windows.Forms.Panel
    Friend WithEvents TLP_Licenses As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel_Icon_Licence_Free As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_Icon_Licence_Basic As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TLP_Basic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
#End Region
End Class

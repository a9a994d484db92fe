' Declares the controls, outward events and disposal logic of a settings form built with the
' Windows Forms designer, with strict and explicit typing enforced so implicit narrowing
' conversions and undeclared variables fail to compile. The form reaches the rest of the program
' only by raising its events, and the code that owns the form supplies the handlers, so commands
' and setting requests all flow out through subscribers. Construction must finish before any
' control field is used, and disposal releases the component container before handing off to the
' base form.
Option Strict On
Option Explicit On
Imports WindowsPointer


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Global_Settings
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being Friend and WithEvents lets other code in the same assembly reach each control and lets
    ''' methods bind to its events with Handles clauses; assigning a new object to one of these
    ''' fields moves those Handles bindings to the new object.
    ''' </summary>
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label_Basic As System.Windows.Forms.Label
    Friend WithEvents Panel_Icon_Licence_Professional As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TLP_Prof As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label_Prof As System.Windows.Forms.Label
    Friend WithEvents RichTextBox4 As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label_ConnectionState As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RichTextBox5 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents CB_prof_presenter As System.Windows.Forms.CheckBox
    Friend WithEvents CB_prof_PDFplus As System.Windows.Forms.CheckBox
    Friend WithEvents CB_prof_autoscan As System.Windows.Forms.CheckBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents CB_basic_3 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_basic_hide_ads As System.Windows.Forms.CheckBox
    Friend WithEvents CB_basic_multi_archive As System.Windows.Forms.CheckBox
    Friend WithEvents TLB_free As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents CB_free3 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_free2 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_free1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioPerformanceHigh As System.Windows.Forms.RadioButton
    Friend WithEvents RadioPerformanceMedium As System.Windows.Forms.RadioButton
    Friend WithEvents RadioPerformanceLow As System.Windows.Forms.RadioButton
    Friend WithEvents sceye_state_label As System.Windows.Forms.Label
    Friend WithEvents RadioRenderDirect3D As System.Windows.Forms.RadioButton
    Friend WithEvents RadioRenderOpenGl As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label

    ''' <summary>
    ''' Each event is raised by the form and answered by whatever handlers its owner attaches; with
    ''' no subscriber, RaiseEvent does nothing, so the form keeps running but the request has no
    ''' effect.
    ''' </summary>
    Public Event SendCmd As SendCmdEventHandler
    Public Event SendValueChangeCmd As SendValueChangeCmdEventHandler
    Public Event AcquireValue As AcquireValueEventHandler
    Public Event SetGlobalSetting As SetGlobalSettingEventHandler
    Public Event GetGlobalSetting As GetGlobalSettingEventHandler
    Public Event IsSceyePresent As IsSceyePresentEventHandler
    Public Event GetLastConnectedSerialNumberString As GetLastConnectedSerialNumberStringEventHandler
    Public Event VerifyULics As VerifyULicsEventHandler
    Public Event UpdateTwainSourcesList As UpdateTwainSourcesListEventHandler

    Public Event SetBkColor As SetBkColorEventHandler
    Public Event SetInternalTouch As SetInternalTouchEventHandler

    ''' <summary>
    ''' Holds Nothing until something assigns it, so string operations on it need a Nothing check
    ''' first.
    ''' </summary>
    Private m_strLastConnectedSerialNumber As String

    ''' <summary>
    ''' InitializeComponent runs first so the form is set up before anything else happens; any setup
    ''' added to this constructor belongs after that call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees the base form disposes itself even if releasing the
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects must not be touched; components can be Nothing when no container was
            ' created, so both conditions are checked before it is released.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

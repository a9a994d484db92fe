' Partial UserControl that declares the panel's state fields, its images, the timed-scan values, a
' hot-folder event and a SendMessage import, and disposes its designer components on teardown.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Rectangle
Imports System.Drawing.Imaging
Imports System.Threading
Imports ToggleButton.ToggleButton
Imports jaltaVel.Localization

Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class sceyeSphere_Panel
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public constant, so other code can read this title without a panel instance.
    ''' </summary>
    Public Const mMessageBoxTitle As String = "SceyeSphere"

    Private SM_Autoscan As Boolean
    Private SM_Timescan As Boolean
    Private PressAndHoldButton As String
    Private DPI_CurMode As Integer
    Private ColorIndex As Integer

    '! Events

    '!Oberflächenupdate

    Private mI100DPI As Image
    Private mI200DPI As Image
    Private mI300DPI As Image
    Private mI400DPI As Image

    ''' <summary>
    ''' Typed as Object, so any value can be stored here and readers must convert it.
    ''' </summary>
    Private mTimedScanSeconds As Object

    Private mStrMinutesText As String
    Private mStrSecondsText As String

    '! Delay for timed scan
    Private mCurrentTimedTime As Int32

    '! The Bookmode dialog

    '! Last clicked TLP
    Private mActiveTlp As TableLayoutPanel

    ''' <summary>
    ''' Handlers must match the ToggleHotFolderEventHandler delegate signature.
    ''' </summary>
    Public Event ToggleHotFolder As ToggleHotFolderEventHandler

    ''' <summary>
    ''' Auto lets the runtime choose the ANSI or Unicode SendMessage entry point; wParam and lParam
    ''' are declared Integer, so each carries only 32 bits.
    ''' </summary>
    Public Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base Dispose runs even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose call, not from the finalizer
            ' path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

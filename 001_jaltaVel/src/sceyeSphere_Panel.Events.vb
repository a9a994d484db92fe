' Relays user actions on the panel, and requests from the settings dialog, to the host as events,
' and switches between menu tables. Several delegates take ByRef arguments, so a host handler can
' fill in values that the raiser reads back once RaiseEvent returns. The hot folder toggle is
' gated by a licence check.
Imports System.ComponentModel

Partial Public Class sceyeSphere_Panel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The handler writes the value it looks up for strValueName into strValue, and the raiser then
    ''' reads it.
    ''' </summary>
    Public Delegate Sub AcquireValueEventHandler(ByVal strValueName As String, ByRef strValue As String)
    Public Delegate Sub BookModeDisabledEventHandler()
    Public Delegate Sub ChangeColorEventHandler(ByVal NewColor As Color)
    Public Delegate Sub GetGlobalSettingEventHandler(ByVal strName As String, ByRef strValue As String)
    Public Delegate Sub GetLastConnectedSerialNumberStringEventHandler(ByRef strLastConnectedSerialNumberString As String)
    ''' <summary>
    ''' Both arguments are ByRef, so the host reports availability and the serial number back
    ''' through them.
    ''' </summary>
    Public Delegate Sub IsSceyePresentEventHandler(ByRef bSceyeAvailable As Boolean, ByRef strSerialnumber As String)
    Public Delegate Sub SendCmdEventHandler(ByVal NewCmd As String)
    Public Delegate Sub SendValueChangeCmdEventHandler(ByVal NewCmd As String, ByVal NewValue As String)
    Public Delegate Sub SetGlobalSettingEventHandler(ByVal strName As String, ByVal strValue As String)
    Public Delegate Sub SetInternalTouchEventHandler(ByVal enable As Boolean)
    Public Delegate Sub ShowImportDialogEventHandler()
    Public Delegate Sub SphereNotificationEventHandler(ByVal notification As String)
    Public Delegate Sub ToggleHotFolderEventHandler(ByVal enable As Boolean)
    Public Delegate Sub TwainAcquireEventHandler()
    Public Delegate Sub UpdateTwainSourcesListEventHandler()
    Public Delegate Sub VerifyUlicsEventHandler(ByRef bAutoScan As Boolean, ByRef bPdfPlus As Boolean)

    ''' <summary>
    ''' Hides the Sceye table and then shows the main table, which returns the user to the main
    ''' menu.
    ''' </summary>
    Private Sub ButtonExitSceye_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExitSceye.Click
        HideMenu(TLP_Sceye)
        ShowMenu(TLP_Main)
    End Sub

    Private Sub ProgressBarImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ProgressBarImport.Click
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ShowSettings("Twain")
    End Sub

    Private Sub ToggleButton1_Click(sender As Object, e As EventArgs) Handles ToggleButton1.Click

        ' The host hears about the toggle only when the licence check passes; otherwise the button
        ' is set back to off so it does not show hot folder as enabled.
        If FreeLicenceOK(True) = True Then

            If ToggleButton1.GetToggleState Then
                RaiseEvent ToggleHotFolder(True)
            Else
                RaiseEvent ToggleHotFolder(False)
            End If

        Else
            ToggleButton1.SetState(False)
        End If


    End Sub

    Private Sub ToggleButton1_Validating(sender As Object, e As CancelEventArgs) Handles ToggleButton1.Validating


    End Sub

    ''' <summary>
    ''' Both flags are ByRef, so whatever the host's handler sets flows back to the settings dialog.
    ''' </summary>
    Private Sub GlobalSettingsDlg_VerifyULics(ByRef bAutoscan As Boolean, ByRef bPDFPlus As Boolean) Handles GlobalSettingsDlg.VerifyULics
        RaiseEvent VerifyUlics(bAutoscan, bPDFPlus)
    End Sub

    ''' <summary>
    ''' Passes the dialog's request on to the host unchanged.
    ''' </summary>
    Private Sub GlobalSettingsDlg_UpdateTwainSourcesList() Handles GlobalSettingsDlg.UpdateTwainSourcesList
        RaiseEvent UpdateTwainSourcesList()
    End Sub

End Class

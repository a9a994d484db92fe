''' <summary>
''' Free registration: the user gets a key for the e-mail address from the registration page and
''' types it in. Only a pair that CheckFreeLicence accepts is stored.
''' </summary>
Public Class FreeRegister

    Public Event evtStoreEmailAddressInGlobalSettings(ByVal strEmailAddress As String)
    Public Event evtStoreLicenceKeyInGlobalSettings(ByVal strLicenceKey As String)
    Public Event evtSuccess()

    Public Sub New(ByVal strEmailAddress As String)
        InitializeComponent()
        txtEmail.Text = strEmailAddress
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        System.Diagnostics.Process.Start(gURL_FreeLicence & txtEmail.Text)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not CheckFreeLicence(txtEmail.Text, txtKey.Text) Then
            MsgBox("The licence key does not match the e-mail address.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        RaiseEvent evtStoreEmailAddressInGlobalSettings(txtEmail.Text)
        RaiseEvent evtStoreLicenceKeyInGlobalSettings(txtKey.Text)
        RaiseEvent evtSuccess()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class

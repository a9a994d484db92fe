''' <summary>
''' Switches the window's progress bar to marquee style when the form is first shown, so it animates
''' without a known amount of progress.
''' </summary>
Public Class importProgress

    Private Sub importProgress_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ProgressBar1.Style = ProgressBarStyle.Marquee
    End Sub
End Class

' Keeps a label showing the trackbar's current number, refreshed on every value change.
Option Strict Off
Option Explicit On

Partial Public Class Global_Settings
    Inherits System.Windows.Forms.Form

    Private Sub TextureCountTrackBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextureCountTrackBar1.ValueChanged
        ' Option Strict Off lets the Integer Value convert implicitly to the label's String text.
        TextureCountLabel.Text = TextureCountTrackBar1.Value
    End Sub

End Class

' Stand-in for the outside ToggleButton control library (ToggleButton.ToggleButton): a Button whose state
' flips on each click before Click is raised; SetState changes it without raising Click.
Imports System.Windows.Forms

Namespace ToggleButton
    Public Class ToggleButton
        Inherits Button

        Private mState As Boolean

        Public Function GetToggleState() As Boolean
            Console.WriteLine("togglebutton: GetToggleState()")
            Return mState
        End Function

        Public Sub SetState(ByVal state As Boolean)
            Console.WriteLine("togglebutton: SetState(" & state & ")")
            mState = state
            Invalidate()
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            mState = Not mState
            Invalidate()
            MyBase.OnClick(e)
        End Sub

        ' The pressed state is drawn as a sunken frame.
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If mState Then ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, Border3DStyle.Sunken)
        End Sub
    End Class
End Namespace

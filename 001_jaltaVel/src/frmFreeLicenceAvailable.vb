''' <summary>
''' Shows a rich-text notice listing features unlocked by registering, and records in the public
''' m_bRegister flag whether the user chose Register (True) or Skip (False). A one-second timer
''' counts down the seconds passed to the constructor, refreshing the Skip button's label and
''' enabling it once the count reaches zero. The close handler reads the same counter and waits out
''' any remaining time before the form closes.
''' </summary>
Public Class frmFreeLicenceAvailable

    Private Sub Button_Register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Register.Click
        ' Zeroing the countdown keeps FormClosing from sleeping, so Register closes the form at
        ' once.
        m_SecondsToActivateSkipButton = 0
        m_bRegister = True
        Me.Close()
    End Sub

    Private m_SecondsToActivateSkipButton As Long
    Private WithEvents m_tmrSkip As Timer

    Public Sub New(ByVal iSecondsToActivateSkipButton As Integer)
        InitializeComponent()

        m_SecondsToActivateSkipButton = iSecondsToActivateSkipButton
        m_tmrSkip = New Timer
        m_tmrSkip.Interval = 1000
        m_tmrSkip.Enabled = True

        Me.Button_Skip.Text = "Skip (wait " & m_SecondsToActivateSkipButton & " seconds)"
        m_bRegister = False

        Dim sb As New System.Text.StringBuilder
        sb.Append("{\rtf1\ansi\fs30\qc\line These features are available \b for free.\b0\line ")
        sb.Append("\line\fs24 ")
        sb.Append("Please register your application to activate\line ")
        sb.Append("\line ")
        sb.Append("Twain scanner access\line ")
        sb.Append("Hotfolder functionality\line ")
        sb.Append("Sending email\line ")
        sb.Append("Printing documents\line ")
        sb.Append("\line ")
        sb.Append("}")


        Me.RichTextBox1.Rtf = sb.ToString
    End Sub

    Public m_bRegister As Boolean
    Private Sub Button_Skip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Skip.Click
        m_bRegister = False
        Me.Close()
    End Sub

    Private Sub m_tmrSkip_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_tmrSkip.Tick
        ' Each tick lowers the count: starting from 3, ticks leave 2, 1, then 0, which enables
        ' Skip. The timer keeps running, so the count goes negative and stays in the first branch.
        m_SecondsToActivateSkipButton = m_SecondsToActivateSkipButton - 1
        If m_SecondsToActivateSkipButton <= 0 Then
            Me.Button_Skip.Enabled = True
            Me.Button_Skip.Text = "Skip"
        Else
            Me.Button_Skip.Enabled = False
            Me.Button_Skip.Text = "Skip (wait " & m_SecondsToActivateSkipButton & " seconds)"
        End If
    End Sub

    Private Sub frmFreeLicenceAvailable_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing any other way while seconds remain, such as from the title bar, blocks the UI
        ' thread for those seconds; for example, 2 left means a 2000 ms sleep.
        If (m_SecondsToActivateSkipButton > 0) Then
            Threading.Thread.Sleep(CInt(m_SecondsToActivateSkipButton * 1000))
        End If
    End Sub
End Class

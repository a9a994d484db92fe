' A dialog that repeatedly triggers scans on a countdown. The vertical slider sets the interval
' between scans, and the toggle button starts and stops the countdown. On each timer tick the
' progress bar fills until the interval has passed. At that point the dialog asks its host for the
' scan state through AcquireValue, then either stops or raises SendCmd. When the user closes the
' dialog it is only hidden, and only AppIsClosing really closes it.
#Region "TableLayoutPanel sceye_BookmodeDlg"
Public Class sceye_BookmodeDlg

    'to handle the bookmode and timer stuff

    Public Event SendCmd(ByVal NewCmd As String)
    Public Event AcquireValue(ByVal strValueName As String, ByRef strValue As String)
    Public Event RequestClose()

    Private mStrMinutesText As String
    Private mStrSecondsText As String

    Private WithEvents mScanTimerBook As Timer
    Private mBookScanSeconds
    ''' <summary>
    ''' Milliseconds elapsed in the current countdown; it advances by the timer interval on each
    ''' tick.
    ''' </summary>
    Private mCurrentBookTime As Integer
    ''' <summary>
    ''' Set only by AppIsClosing, so that FormClosing lets the form close instead of cancelling.
    ''' </summary>
    Private mAppIsClosing As Boolean

    Public Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Private Sub ToggleButtonBookScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleButtonBookScan.Click

        If ToggleButtonBookScan.GetToggleState Then

            mScanTimerBook.Enabled = True

            ' The maximum is the interval in milliseconds, because the timer interval cancels out.
            ' For example, 6 seconds gives 6 * 5 * 200 = 6000.
            ProgressBarBookTime.Maximum = mBookScanSeconds * (1000.0 / mScanTimerBook.Interval) * mScanTimerBook.Interval
            ProgressBarBookTime.Value = 0
            ProgressBarBookTime.Visible = True
            mCurrentBookTime = 0
            Sceye_VerticalSliderBookTime.Enabled = False
        Else
            mScanTimerBook.Enabled = False

            ProgressBarBookTime.Visible = False
            ProgressBarBookTime.Value = 0
            mCurrentBookTime = 0
            Sceye_VerticalSliderBookTime.Enabled = True
        End If
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        mScanTimerBook = New Timer()
        mScanTimerBook.Interval = 200 'might seem slow but it is ok

        mBookScanSeconds = 1  'just for init

        mCurrentBookTime = 0

        ' Slider positions 0 to 145 map through ConvertTrackBarValueToSeconds to between 1 and
        ' 3660 seconds.
        Me.Sceye_VerticalSliderBookTime.SetRange(0, 145)

        SendMessage(ProgressBarBookTime.Handle, &H410, 2, 0)


    End Sub

    Private Sub BookTimerTick() Handles mScanTimerBook.Tick
        ' At 200 ms per tick, a 6-second interval takes 30 ticks to reach 6000.
        mCurrentBookTime = mCurrentBookTime + mScanTimerBook.Interval

        ProgressBarBookTime.Value = mCurrentBookTime

        ' This is the same millisecond threshold used for the progress bar maximum, so a scan
        ' fires just as the bar fills.
        If mCurrentBookTime >= ((mBookScanSeconds * (1000.0 / mScanTimerBook.Interval)) * mScanTimerBook.Interval) Then
            mCurrentBookTime = 0
            ProgressBarBookTime.Value = 0
            Console.WriteLine("BookScan")
            Dim strValue As String = ""
            ' The host fills strValue through the ByRef argument. If no handler sets it, it stays
            ' empty, which counts as not "True" and leads to a scan command.
            RaiseEvent AcquireValue("Sceye.Scan.State", strValue)

            If (strValue = "True") Then

                mScanTimerBook.Stop()
                ToggleButtonBookScan.SetState(False)
            Else
                RaiseEvent SendCmd("Sceye.TriggerScan")
            End If

        End If
    End Sub

    Private Sub BookModeVerticalSlider_ValueChanged(ByVal value As Integer, ByVal handleY As Integer) Handles Sceye_VerticalSliderBookTime.ValueChanged
        mBookScanSeconds = ConvertTrackBarValueToSeconds(value)

        BookmodeTimerTextBox.Text = GetTimeText(mBookScanSeconds)
    End Sub

    ''' <summary>
    ''' The slider steps are piecewise. Positions 0 to 59 add 1 second each, giving 1 to 60 seconds.
    ''' Positions up to 71 add 5 seconds each, up to 120. Positions up to 89 add 10 seconds each, up
    ''' to 300. Beyond that, each position adds 60 seconds. For example, 60 gives 65 and 90 gives
    ''' 360.
    ''' </summary>
    Private Function ConvertTrackBarValueToSeconds(ByVal iValue As Integer) As Integer
        Dim iSeconds As Integer = 1
        If iValue >= 0 And iValue <= 59 Then
            iSeconds = 1 + iValue
        ElseIf iValue > 59 And iValue <= 71 Then
            iSeconds = 60 + ((iValue - 59) * 5)
        ElseIf iValue > 71 And iValue <= 89 Then
            iSeconds = 120 + ((iValue - 71) * 10)
        ElseIf iValue > 89 Then
            iSeconds = 300 + ((iValue - 89) * 60)
        End If
        Return iSeconds
    End Function

    ''' <summary>
    ''' Minutes come from integer division and seconds from the remainder. For example, 125 seconds
    ''' gives "2 {minutes} 5 {seconds}". The seconds part is always appended, so 120 seconds ends in
    ''' "0". Trim removes the leading space when there are no minutes.
    ''' </summary>
    Private Function GetTimeText(ByVal iSeconds As Integer) As String
        Dim strTimeText As String = ""
        If iSeconds >= 0 Then

            Dim iMinutes As Integer = iSeconds \ 60
            Dim iSecondsRest As Integer = iSeconds - 60 * iMinutes
            If iMinutes > 0 Then
                If iMinutes = 1 Then

                    strTimeText = strTimeText & iMinutes & " " & mStrMinutesText
                Else
                    strTimeText = strTimeText & iMinutes & " " & mStrMinutesText

                End If
            End If

            If iSecondsRest >= 0 Then

                strTimeText = strTimeText & " " & iSecondsRest & " " & mStrSecondsText


            End If
        End If
        Return strTimeText.Trim
    End Function

    Public Sub AppIsClosing()
        ' The timer is stopped before the flag is set and Close runs, so no tick fires during
        ' shutdown.
        mScanTimerBook.Stop()
        mAppIsClosing = True
        Me.Close()
    End Sub

    Private Sub sceye_BookmodeDlg_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' When the application closes, the form closes for good. Otherwise cancelling keeps the
        ' form alive so it can be shown again; the countdown is switched off so no scans are sent
        ' while it is hidden.
        If mAppIsClosing Then Exit Sub
        e.Cancel = True
        mScanTimerBook.Stop()
        ToggleButtonBookScan.SetState(False)
        ToggleButtonBookScan_Click(Me, EventArgs.Empty)

        Me.Hide()


        RaiseEvent RequestClose()

    End Sub

    Private Sub sceye_BookmodeDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Sceye_VerticalSliderBookTime.SetSliderPosFromValue(0)
        ' Slider value 5 maps to 6 seconds.
        Me.Sceye_VerticalSliderBookTime.SetSliderPosFromValue(5)
        ' The handler is called directly so that the stored seconds and the text box match the
        ' starting slider position.
        BookModeVerticalSlider_ValueChanged(5, 0)

    End Sub
End Class
#End Region

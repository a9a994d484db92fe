''' <summary>
''' Vertical slider control: a handle button (Button1) moves along a track picture box
''' (PictureBox1), and the handle's vertical position maps to an integer from 0 up to mMaxValue,
''' with 0 at the bottom. Dragging starts with MouseDown; MouseMove then clamps the handle and calls
''' SetValueFromSliderPos. Code sets the value through SetSliderPosFromValue, which places the
''' handle. Resize sets mMaxButtonLocation from the track height, so until it runs every value puts
''' the handle at Y 0. ValueChanged reports the new value and the handle's Y.
''' </summary>
Public Class sceye_VerticalScroller


    'Member

    Dim mMinValue As Integer = 0
    Dim mMaxValue As Integer = 100
    Dim mValue As Integer = 0
    Dim mMouseDown As Boolean
    Dim mMinButtonLocation As Integer
    Dim mMaxButtonLocation As Integer
    ''' <summary>
    ''' Margin that narrows the drag limits in MouseMove; Load resets it to 0, so the handle can
    ''' reach both ends.
    ''' </summary>
    Dim mSlipOffset As Integer = 0
    Dim mButtonPercentageWidth As Double = 0.8
    ''' <summary>
    ''' Fixed-point scale for the value's share of the range, so the handle position is worked out
    ''' in thousandths of the track height.
    ''' </summary>
    Private mReferenceValue As Integer = 1000
    ''' <summary>
    ''' When True, SetSliderPosFromValue also raises ValueChanged; otherwise only dragging raises
    ''' it.
    ''' </summary>
    Dim mDoubleUpdate As Boolean = False
    Dim mRangeSet As Boolean = False

    'Event

    Event ValueChanged(ByVal value As Integer, ByVal handleY As Integer)

    Sub New()
        InitializeComponent()
    End Sub

    Sub SetDoubleUpdate(ByVal enable As Boolean)
        mDoubleUpdate = enable
    End Sub

    'Function

    Function GetMaxValue() As Integer
        Return mMaxValue
    End Function

    Function GetMinValue() As Integer
        Return mMinValue
    End Function

    Sub SetEnabled(ByVal enabled As Boolean)
        If enabled Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If
    End Sub


    Private Sub sceye_VerticalScroller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        UpdateButtonWidth()
        mSlipOffset = 0
        ' A range passed to SetRange before the control loaded is kept.
        If Not mRangeSet Then
            mMinValue = 0
            mMaxValue = 100
        End If

        Dim g As Graphics = CreateGraphics()
        ' Ratio of the screen DPI to 96. At 144 DPI it is 1.5, which moves a track at X 30 to X 10
        ' and widens a 20-pixel track to 30.
        Dim DpiFactorX As Double = g.DpiX / 96.0F
        g.Dispose()
        If (DpiFactorX > 1) Then
            PictureBox1.Location = New Point(PictureBox1.Location.X / (DpiFactorX * 2), PictureBox1.Location.Y)
            PictureBox1.Width = PictureBox1.Width * DpiFactorX
        End If

    End Sub

    ''' <summary>
    ''' A negative minimum is stored as 0; the maximum is taken as given.
    ''' </summary>
    Sub SetRange(ByVal min As Integer, ByVal max As Integer)
        If (min < 0) Then
            mMinValue = 0
        Else
            mMinValue = min
        End If
        mMaxValue = max
        mRangeSet = True
    End Sub

    ''' <summary>
    ''' Clamps pos to 0..mMaxValue, stores it, and places the handle's top so that 0 sits at
    ''' mMaxButtonLocation and mMaxValue at Y 0. Example: maximum 100, value 25, track 400 gives
    ''' 25*1000/100 = 250 thousandths, and 400*(1000-250)/1000 puts the handle at Y 300.
    ''' </summary>
    Sub SetSliderPosFromValue(ByVal pos As Integer)
        Try

            Dim maxLocation As Integer = Me.mMaxButtonLocation

            Dim Value As Integer = pos
            If pos < 0 Then Value = 0
            If pos > Me.mMaxValue Then Value = mMaxValue

            ' With a maximum of 0 the value has already been clamped to 0 above; the 100 only
            ' keeps the division below from being by zero.
            If (mMaxValue = 0) Then
                mMaxValue = 100
            End If
            If mDoubleUpdate Then
                If (Value <> mValue) Then
                    ' The Y sent here is still the old handle position, because the handle is
                    ' moved only at the end.
                    RaiseEvent ValueChanged(Value, Button1.Location.Y)
                End If
            End If
            mValue = Value


            Value *= mReferenceValue
            Value /= mMaxValue

            Dim sliderPos As Double = maxLocation * ((CDbl(mReferenceValue - Value)) / CDbl(mReferenceValue))
            Me.Button1.Location = New Point(Button1.Location.X, sliderPos)
        Catch ex As Exception

        End Try

    End Sub

    Function GetValue() As Integer
        Return mValue
    End Function

    ''' <summary>
    ''' Inverse of SetSliderPosFromValue: the Y offset as a share of the track, times the maximum,
    ''' is subtracted from the maximum. With track 400, maximum 200 and Y 300, 300*200/400 = 150, so
    ''' the value is 50. The event and mValue receive the Double rounded to an Integer.
    ''' </summary>
    Sub SetValueFromSliderPos(ByVal posY As Integer)
        Dim minLocation As Integer = Me.mMinButtonLocation
        Dim maxLocation As Integer = Me.mMaxButtonLocation

        Dim sliderPos As Double = posY * Me.mMaxValue

        sliderPos /= (maxLocation - minLocation)

        ' The comparison rounds first, so moves smaller than one step of the value raise no event.
        If (CInt(mMaxValue - sliderPos) <> mValue) Then
            RaiseEvent ValueChanged(mMaxValue - sliderPos, Button1.Location.Y)
        End If

        Me.mValue = mMaxValue - sliderPos
    End Sub


    'Mouse Events
    Private Sub Button1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove
        If mMouseDown = True Then
            ' e.Y is relative to the handle, so this is the pointer's Y in the control, and the
            ' handle's top jumps to it.
            Dim Rangetest As Integer = Button1.Location.Y + e.Y
            If Rangetest > mMaxButtonLocation - mSlipOffset Then
                Button1.Location = New Point(Button1.Location.X, mMaxButtonLocation)
                ' Each end passes its clamped Y. This gives exactly 0 at mMaxButtonLocation, and
                ' the maximum at mMinButtonLocation while that is 0.
                SetValueFromSliderPos(mMaxButtonLocation)
            ElseIf Rangetest < mMinButtonLocation + mSlipOffset Then
                Button1.Location = New Point(Button1.Location.X, mMinButtonLocation)
                SetValueFromSliderPos(Button1.Location.Y)
            Else
                Button1.Location = New Point(Button1.Location.X, Button1.Location.Y + e.Y)
                SetValueFromSliderPos(Button1.Location.Y)
            End If
        End If
    End Sub

    Private Sub Button1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        mMouseDown = True
    End Sub

    Private Sub Button1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseUp
        mMouseDown = False
    End Sub

    Private Sub sceye_VerticalScroller_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The track height is the full travel of the handle's top edge. The handle is then placed
        ' again from the kept value.
        mMaxButtonLocation = PictureBox1.Height '100% 
        mMinButtonLocation = 0
        SetSliderPosFromValue(mValue)
        UpdateButtonWidth()

        Dim g As Graphics = CreateGraphics()
        Dim DpiFactorX As Double = g.DpiX / 96.0F
        g.Dispose()
        If (DpiFactorX > 1) Then
            ' At high DPI the track is made 95% of the control's height, and the limits and the
            ' handle follow the new track.
            PictureBox1.Height = Me.Height - Me.Height * 0.05
            mMaxButtonLocation = PictureBox1.Height
            SetSliderPosFromValue(mValue)
        End If
    End Sub

    Private Sub UpdateButtonWidth()
        ' The handle is 80% of the control's width and centred: a 50-pixel control gives a
        ' 40-pixel handle at X 5.
        Button1.Size = New System.Drawing.Size(Me.Width * mButtonPercentageWidth, Button1.Height)
        Dim buttonOffset As Integer = (Me.Width - Button1.Width) / 2
        Button1.Location = New Drawing.Point(buttonOffset, Button1.Location.Y)
    End Sub
End Class

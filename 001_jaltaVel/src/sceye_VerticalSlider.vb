' Vertical slider: the top of Button1 travels from Y 0 to the height of PictureBox1, and that
' position maps linearly to a value from 0 to mMaxValue, with a higher handle meaning a larger
' value. SetSliderPosFromValue turns a value into a handle position. Dragging runs through the
' mouse handlers into SetValueFromSliderPos, which turns a position back into a value. Both raise
' ValueChanged when the rounded value changes, the first only after SetDoubleUpdate(True). The
' Resize handler keeps the travel limits in step with the track, so a value set earlier is redrawn
' in the right place.
Imports System.Drawing
Public Class sceye_VerticalSlider


    'Member

    Dim mMinValue As Integer = 0
    Dim mMaxValue As Integer = 100
    Dim mValue As Integer = 0
    ''' <summary>
    ''' True between MouseDown and MouseUp on the handle; MouseMove does nothing otherwise.
    ''' </summary>
    Dim mMouseDown As Boolean
    Dim mMinButtonLocation As Integer
    Dim mMaxButtonLocation As Integer
    Dim mSlipOffset As Integer = 0
    ''' <summary>
    ''' Handle width as a fraction of the control's width, applied in UpdateButtonWidth.
    ''' </summary>
    Private mButtonPercentageWidth As Double = 0.8
    Private mReferenceValue As Integer = 1000
    Private mDoubleUpdate As Boolean = False
    Private mRangeSet As Boolean = False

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

    ''' <summary>
    ''' The high-DPI track position and width are changed only here, while the track height is
    ''' changed in Resize.
    ''' </summary>
    Private Sub sceye_VerticalSlider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        UpdateButtonWidth()
        mSlipOffset = 0
        ' A range passed to SetRange before the control loads is kept.
        If Not mRangeSet Then
            mMinValue = 0
            mMaxValue = 100
        End If

        Dim g As Graphics = CreateGraphics()
        Dim DpiFactorX As Double = g.DpiX / 96.0F
        g.Dispose()
        ' At 120 DPI the factor is 1.25: a track at X 25 moves to X 10, and a 16-pixel width
        ' becomes 20.
        If (DpiFactorX > 1) Then
            PictureBox1.Location = New Point(PictureBox1.Location.X / (DpiFactorX * 2), PictureBox1.Location.Y)
            PictureBox1.Width = PictureBox1.Width * DpiFactorX
        End If

    End Sub

    Sub SetRange(ByVal min As Integer, ByVal max As Integer)
        If (min < 0) Then
            mMinValue = 0
        Else
            mMinValue = min
        End If
        ' The maximum is not checked against the minimum or against 0 here; SetSliderPosFromValue
        ' replaces a maximum of 0 or less with 100 the next time it runs.
        mMaxValue = max
        mRangeSet = True
    End Sub

    ''' <summary>
    ''' The lower clamp is 0, not the stored minimum. Example: value 60 with maximum 200 and track
    ''' 380 gives 60*1000/200 = 300, so the handle goes to 380*700/1000 = 266.
    ''' </summary>
    Sub SetSliderPosFromValue(ByVal pos As Integer)

        Dim maxLocation As Integer = Me.mMaxButtonLocation

        Dim Value As Integer = pos
        If pos < 0 Then Value = 0
        If pos > Me.mMaxValue Then Value = mMaxValue
        ' Any maximum of 0 or below is replaced, after the clamp above has already used it.
        If (mMaxValue <= 0) Then
            mMaxValue = 100
        End If

        If mDoubleUpdate Then
            If (Value <> mValue) Then
                RaiseEvent ValueChanged(Value, Button1.Location.Y)
            End If
        End If
        mValue = Value

        Value *= mReferenceValue
        ' Value is an Integer, so the quotient is rounded to whole thousandths of the range.
        Value /= mMaxValue
        Dim sliderPos As Double = maxLocation * ((CDbl(mReferenceValue - Value)) / CDbl(mReferenceValue))
        Me.Button1.Location = New Point(Button1.Location.X, sliderPos)
    End Sub

    Function GetValue() As Integer
        Return mValue
    End Function

    ''' <summary>
    ''' posY is a Y position in pixels. With track height 376 and maximum 100, Y 94 gives 25, so the
    ''' value is 75.
    ''' </summary>
    Sub SetValueFromSliderPos(ByVal posY As Integer)
        Dim minLocation As Integer = Me.mMinButtonLocation
        Dim maxLocation As Integer = Me.mMaxButtonLocation

        Dim sliderPos As Double = posY * Me.mMaxValue

        sliderPos /= (maxLocation - minLocation)

        ' The new value goes out as a Double and is rounded by the event's Integer parameter;
        ' handleY is the position MouseMove has just set.
        If (CInt(mMaxValue - sliderPos) <> mValue) Then
            RaiseEvent ValueChanged(mMaxValue - sliderPos, Button1.Location.Y)
        End If

        Me.mValue = mMaxValue - sliderPos
    End Sub


    'Mouse Events
    Private Sub Button1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove
        If mMouseDown = True Then
            ' Pointer Y in control coordinates, since e.Y is measured from the handle's top.
            Dim Rangetest As Integer = Button1.Location.Y + e.Y
            ' With mSlipOffset at 0 these are the plain travel limits, and passing either one
            ' snaps the handle to that end.
            If Rangetest > mMaxButtonLocation - mSlipOffset Then
                Button1.Location = New Point(Button1.Location.X, mMaxButtonLocation)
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
    Private Sub sceye_VerticalSlider_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The handle's top may rest at the track's full height, which stands for value 0.
        mMaxButtonLocation = PictureBox1.Height '100% 
        mMinButtonLocation = 0
        SetSliderPosFromValue(mValue)
        UpdateButtonWidth()

        Dim g As Graphics = CreateGraphics()
        Dim DpiFactorX As Double = g.DpiX / 96.0F
        g.Dispose()
        If (DpiFactorX > 1) Then
            ' The track height becomes 95% of the control, so a 400-pixel control gets a 380-pixel
            ' track, and the handle is placed again on the new travel.
            PictureBox1.Height = Me.Height - Me.Height * 0.05
            mMaxButtonLocation = PictureBox1.Height
            SetSliderPosFromValue(mValue)
        End If
    End Sub

    Private Sub UpdateButtonWidth()
        Button1.Size = New System.Drawing.Size(Me.Width * mButtonPercentageWidth, Button1.Height)


        ' Centres the resized handle: a control 60 wide gets a 48-pixel handle at offset 6.
        Dim buttonOffset As Integer = (Me.Width - Button1.Width) / 2
        Button1.Location = New Drawing.Point(buttonOffset, Button1.Location.Y)
    End Sub
End Class

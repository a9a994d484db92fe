' Intercepts the application's window messages before they are dispatched. Touch contacts become
' touch and double-tap events, and keyboard and wheel input becomes string commands sent to the
' sphere object given to the constructor. Activate resets the modifier state and registers the
' filter, and Deactivate removes it; ActivateTouch and SetKeyBoardMouse switch the two input paths
' independently. PreFilterMessage checks touch messages first, then routes key and wheel messages
' to handlers that share the Alt, Ctrl and Shift flags and pick a command table from them. A
' handler returning True consumes the message, while False lets it reach its normal target.
Imports WindowsPointer
Imports SceyeSphereNet

''' <summary>
''' Implements IMessageFilter so that, once Activate has registered it, Application calls
''' PreFilterMessage for messages pulled from the thread's message loop.
''' </summary>
Public Class clsInputManager
    Implements System.Windows.Forms.IMessageFilter

    ''' <summary>
    ''' Receives the commands; the handlers that use it check for Nothing first and then stop
    ''' without sending anything.
    ''' </summary>
    Dim mLandatorSphere As clsSceyeSphere
    Private mLog As New clsSceyeLogging("landator_clsKeyboardManager")
    Public Event KeyDown(ByVal key As System.Windows.Forms.Keys)
    Public Event MouseUp()
    Public Event MouseDown()
    Dim mTouchEnabled As Boolean
    ''' <summary>
    ''' Number of touch contacts currently down, raised by message 582 and lowered by 583; only the
    ''' first contact raises TouchDown or DoubleTap, and only the last lift raises TouchUp.
    ''' </summary>
    Dim mTouchCount As Integer
    ''' <summary>
    ''' Tick count of the most recent first contact, 0 until one has happened; the next first
    ''' contact is compared with it to detect a double tap.
    ''' </summary>
    Dim mTouchDownTime As Integer
    Event TouchDown(ByVal point As Drawing.Point)
    Event TouchUp(ByVal point As drawing.Point)
    Event TouchUpdate(ByVal point As drawing.Point)
    Event DoubleTap(ByVal point As Drawing.Point)
    ''' <summary>
    ''' When False, PreFilterMessage ignores key and wheel messages and returns False, so they pass
    ''' through untouched.
    ''' </summary>
    Dim mKeyboardMouseEnabled As Boolean
    Event TriggerScan()

    ' Class definitions
    ' http://msdn.microsoft.com/en-us/library/ms646360(VS.85).aspx
    Private Const WM_SYSKEYDOWN As Integer = &H104
    Private Const WM_SYSKEYUP As Integer = &H105
    Private Const WM_KEYDOWN As Integer = &H100
    Private Const WM_KEYUP As Integer = &H101

    Private Const WM_LEFTMOUSEDOWN As Integer = &H201
    Private Const WM_LEFTMOUSEUP As Integer = &H202
    Private Const WM_LEFTMOUSEDBL As Integer = &H203
    Private Const WM_MOUSEWHEEL As Integer = &H20A

    Dim mLastKeyDownCode As System.Windows.Forms.Keys
    Dim mLastKeyUpCode As System.Windows.Forms.Keys
    ''' <summary>
    ''' Only Menu or None is ever stored here; HandleSysKeyDown uses it as the Alt-repeat guard.
    ''' </summary>
    Dim mLastSystemKeyDownCode As System.Windows.Forms.Keys
    Dim mLastSystemKeyUpCode As System.Windows.Forms.Keys

    ''' <summary>
    ''' Modifier flags shared by the key handlers to choose a command table; Alt is set only by a
    ''' system key-down of Alt, Shift only by an ordinary key-down, and Ctrl by either kind.
    ''' </summary>
    Dim mAltDown As Boolean
    Dim mCtrlDown As Boolean
    Dim mShiftDown As Boolean

        ''' <summary>
        ''' Keeps the sphere reference and starts with keyboard and wheel handling on and touch off;
        ''' no messages are seen until Activate registers the filter.
        ''' </summary>
        Public Sub New(ByRef LandatorSphere As clsSceyeSphere)

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name)

        mLandatorSphere = LandatorSphere
        
        mLastKeyDownCode = Windows.Forms.Keys.None
        mLastKeyUpCode = Windows.Forms.Keys.None
        mLastSystemKeyDownCode = Windows.Forms.Keys.None
        mLastSystemKeyUpCode = Windows.Forms.Keys.None
        
        mAltDown = False
        mCtrlDown = False
        mShiftDown = False

        mTouchEnabled = False
        mTouchCount = 0
        mTouchDownTime = 0

        mKeyboardMouseEnabled = True

    End Sub

    Public Sub Activate()

        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")

        mLastKeyDownCode = Windows.Forms.Keys.None
        mLastKeyUpCode = Windows.Forms.Keys.None
        mLastSystemKeyDownCode = Windows.Forms.Keys.None
        mLastSystemKeyUpCode = Windows.Forms.Keys.None
        mAltDown = False
        mCtrlDown = False
        mShiftDown = False


        ' Registered after the reset so the first filtered message never sees a modifier left over
        ' from a previous activation.
        Application.AddMessageFilter(Me)

        mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 2")

    End Sub

    ''' <summary>
    ''' Enables the touch branch of PreFilterMessage, which is checked before any keyboard or wheel
    ''' handling.
    ''' </summary>
    Public Sub ActivateTouch()
        mTouchEnabled = True
    End Sub

    Public Sub SetKeyBoardMouse(ByVal enable As Boolean)

        mKeyboardMouseEnabled = enable
        ' Clears the modifier flags and the Alt guard on disable, because key-ups that arrive
        ' while disabled are not seen and a held modifier would otherwise stay set after
        ' re-enabling.
        If enable = False Then

            mAltDown = False
            mCtrlDown = False
            mShiftDown = False
            mLastSystemKeyDownCode = Windows.Forms.Keys.None

        End If

    End Sub


    Public Sub Deactivate()

        mLog.WriteLog(Me.GetType().FullName & "::" & System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")

        Application.RemoveMessageFilter(Me)

        mLog.WriteLog(Me.GetType().FullName & "::" & System.Reflection.MethodBase.GetCurrentMethod().Name & " 2")

    End Sub

        Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage

            ' Pointer info is queried for every message while touch is on, before the message type
            ' is known; the point is used only by the three touch messages below.
            If (mTouchEnabled = True) Then

                Dim touchPoint As System.Drawing.Point
                Dim pointerId As Int32 = Win32.GET_POINTER_ID(m.WParam)
                Dim pointerInfo As New Win32.POINTER_INFO
                Win32.GetPointerInfo(pointerId, pointerInfo)
                touchPoint = pointerInfo.PtPixelLocation.ToPoint

                ' A first contact (count going from 0 to 1) raises DoubleTap if it comes within
                ' 300 ms of the previous first contact, otherwise TouchDown; later contacts only
                ' raise the count. Example: first contacts at ticks 10000 and 10250 differ by 250,
                ' which gives DoubleTap.
                If m.Msg = 582 Then

                    mTouchCount = mTouchCount + 1

                    If mTouchCount <= 1 Then

                        If mTouchDownTime <> 0 Then

                            Console.WriteLine("TapTImeDIff: " & Math.Abs(mTouchDownTime - Environment.TickCount))

                            If Math.Abs(mTouchDownTime - Environment.TickCount) < 300 Then
                                RaiseEvent DoubleTap(touchPoint)
                            Else
                                RaiseEvent TouchDown(touchPoint)
                            End If

                        Else

                            RaiseEvent TouchDown(touchPoint)

                        End If

                        ' Updated on every first contact, including one that raised DoubleTap, so
                        ' a third tap 250 ms after the second also counts as a DoubleTap.
                        mTouchDownTime = Environment.TickCount

                    End If

                    ' Touch messages return True, which consumes them so they never reach the
                    ' keyboard branch or the window.
                    Return True


                ElseIf m.Msg = 583 Then

                    mTouchCount = mTouchCount - 1

                    ' TouchUp fires only when the last contact lifts: with two fingers down the
                    ' count goes from 2 to 1 with no event, then from 1 to 0 with TouchUp.
                    If mTouchCount < 1 Then
                        RaiseEvent TouchUp(touchPoint)
                    End If

                    Return True



                ElseIf m.Msg = 581 Then
                    ' Updates are raised for any contact, whatever the current count.
                    RaiseEvent TouchUpdate(touchPoint)

                    Return True

                End If

            End If


        ' Messages not taken by the touch branch arrive here; key and wheel messages are
        ' dispatched, and anything else falls through to return False and is processed normally.
        If (mKeyboardMouseEnabled = True) Then

            If (m.Msg = WM_KEYDOWN) Then
                Return HandleKeyDown(m.WParam)
            End If

            If (m.Msg = WM_KEYUP) Then
                Return HandleKeyUp(m.WParam)
            End If

            If (m.Msg = WM_SYSKEYDOWN) Then
                Return HandleSysKeyDown(m.WParam)
            End If

            If (m.Msg = WM_SYSKEYUP) Then
                Return HandleSysKeyUp(m.WParam)
            End If

            If (m.Msg = WM_MOUSEWHEEL) Then
                ' Copies the bytes to take the low 32 bits of WParam on a little-endian machine,
                ' avoiding the overflow that narrowing a 64-bit value directly can throw; those
                ' bits carry both the key-state flags and the wheel delta.
                Return HandleMouseWheel(BitConverter.ToInt32(BitConverter.GetBytes(m.WParam.ToInt64()), 0))
            End If

            If (m.Msg = WM_MOUSEWHEEL) Then
                Return HandleMouseWheel(BitConverter.ToInt32(BitConverter.GetBytes(m.WParam.ToInt64()), 0))
            End If

        End If

        Return False


    End Function


        ''' <summary>
        ''' Forwards the packed wParam to the sphere and returns True on both paths, so the wheel
        ''' message is consumed even when there is no sphere.
        ''' </summary>
        Private Function HandleMouseWheel(ByRef wParam As Integer) As Boolean

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")

            If mLandatorSphere Is Nothing Then

                mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " mLandatorSphere Is Nothing !")

                Return True
            End If

            mLandatorSphere.MouseWheel(wParam)

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 2")

            Return True

        End Function

        Private Function HandleLeftMouseDoubleClick() As Boolean

            Return False

        End Function

        ''' <summary>
        ''' Only logs, and returns False on both paths, so a button press passed here is never
        ''' consumed.
        ''' </summary>
        Private Function HandleLeftMouseDown() As Boolean

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")

            If mLandatorSphere Is Nothing Then

                mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " mLandatorSphere Is Nothing !")

                Return False
            End If


            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 2")

            Return False

        End Function

        ''' <summary>
        ''' Ends a page grab and raises MouseUp, but returns False so the click still reaches its
        ''' window.
        ''' </summary>
        Private Function HandleLeftMouseUp() As Boolean

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")

            If mLandatorSphere Is Nothing Then

                mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " mLandatorSphere Is Nothing !")

                Return False
            End If

            mLandatorSphere.AddCommand("GrabPageFalse")
            RaiseEvent MouseUp()

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 2")

            Return False


        End Function


        ''' <summary>
        ''' Records Ctrl and Shift before choosing a table, so the key that sets a modifier is
        ''' itself routed with that modifier already set.
        ''' </summary>
        Private Function HandleKeyDown(ByRef keyData As Integer) As Boolean

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")

            Dim key As Windows.Forms.Keys = keyData

            If (key = Windows.Forms.Keys.ControlKey) Then
                mCtrlDown = True
            End If

            If (key = Windows.Forms.Keys.ShiftKey) Then
                mShiftDown = True
            End If

            ' Order matters: all three modifiers first, then neither Alt nor Ctrl (Shift alone
            ' lands here), then Alt with or without Ctrl or Shift, then Ctrl. Example:
            ' Ctrl+Shift+Left fails the first three tests and goes to the Ctrl table, which
            ' handles nothing and returns False.
            If (mAltDown And mCtrlDown And mShiftDown) Then
                Return HandleKeyDownAllModifier(key)
            ElseIf Not (mAltDown) And Not (mCtrlDown) Then
                Return HandleKeyDownNoModifier(key)
            ElseIf (mAltDown) Then
                Return HandleKeyDownAltModifier(key)
            ElseIf (mCtrlDown) Then
                Return HandleKeyDownControlModifier(key)
            End If

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 2")

            Return False

        End Function

        ''' <summary>
        ''' Plain navigation keys; any unlisted key sets handled to False, so its message passes on
        ''' to the focused control.
        ''' </summary>
        Private Function HandleKeyDownNoModifier(ByRef key As Windows.Forms.Keys) As Boolean

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")

            Dim handled As Boolean = True

            If mLandatorSphere Is Nothing Then

                mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " mLandatorSphere Is Nothing !")

                Return False
            End If

            Select Case key

                Case Windows.Forms.Keys.Left
                    mLandatorSphere.AddCommand("SelectPrev")
                Case Windows.Forms.Keys.Right
                    mLandatorSphere.AddCommand("SelectNext")
                Case Windows.Forms.Keys.Up
                    mLandatorSphere.AddCommand("SelectPrevDoc")
                Case Windows.Forms.Keys.Down
                    mLandatorSphere.AddCommand("SelectNextDoc")
                Case Windows.Forms.Keys.Enter
                    mLandatorSphere.AddCommand("Enter")
                Case Windows.Forms.Keys.Back
                    mLandatorSphere.AddCommand("Backspace")
                Case Windows.Forms.Keys.Escape
                    mLandatorSphere.AddCommand("Abort")

                ' F12 raises TriggerScan instead of sending a command, yet still needs the sphere
                ' to be present because of the check above.
                Case Windows.Forms.Keys.F12
                    RaiseEvent TriggerScan()

                Case Windows.Forms.Keys.Space
                    mLandatorSphere.AddCommand("TriggerFullZoom")

                Case Windows.Forms.Keys.F5
                    mLandatorSphere.AddCommand("FreeTextures")

                Case Else
                    handled = False

            End Select

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 2")

            Return handled

        End Function

        ''' <summary>
        ''' Reached from HandleKeyDown when Alt is flagged, and from HandleSysKeyDown for any system
        ''' key other than Alt or Ctrl, whether or not mAltDown is set.
        ''' </summary>
        Private Function HandleKeyDownAltModifier(ByRef key As Windows.Forms.Keys) As Boolean

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")

            Dim handled As Boolean = True

            If mLandatorSphere Is Nothing Then

                mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " mLandatorSphere Is Nothing !")

                Return False
            End If

            Select Case key

                Case Windows.Forms.Keys.Left
                    mLandatorSphere.AddCommand("MoveLeft")
                Case Windows.Forms.Keys.Right
                    mLandatorSphere.AddCommand("MoveRight")
                Case Windows.Forms.Keys.Up
                    mLandatorSphere.AddCommand("MoveUp")
                Case Windows.Forms.Keys.Down
                    mLandatorSphere.AddCommand("MoveDown")

                Case Else
                    handled = False

            End Select

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 2")

            Return handled

        End Function

        ''' <summary>
        ''' Table for Alt+Ctrl+Shift together; T and A set the current document type by name, and Up
        ''' passes an empty value.
        ''' </summary>
        Private Function HandleKeyDownAllModifier(ByRef key As Windows.Forms.Keys) As Boolean

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")

            Dim handled As Boolean = True

            If mLandatorSphere Is Nothing Then

                mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " mLandatorSphere Is Nothing !")

                Return False
            End If

            Select Case key

                Case Windows.Forms.Keys.T
                    mLandatorSphere.SetStringValue("SetCurrentDocType", "Tutorial")

                Case Windows.Forms.Keys.A
                    mLandatorSphere.SetStringValue("SetCurrentDocType", "Advertisement")

                Case Windows.Forms.Keys.Up
                    mLandatorSphere.SetStringValue("SetCurrentDocType", "")

                Case Else
                    handled = False

            End Select

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 2")

            Return handled

        End Function

        ''' <summary>
        ''' Has no cases, so it returns False on every path and Ctrl combinations reach the window
        ''' unchanged.
        ''' </summary>
        Private Function HandleKeyDownControlModifier(ByRef key As Windows.Forms.Keys) As Boolean

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")

            Dim handled As Boolean = True

            If mLandatorSphere Is Nothing Then

                mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " mLandatorSphere Is Nothing !")

                Return False
            End If

            Select Case key


                Case Else
                    handled = False

            End Select

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 2")

            Return handled

        End Function

        ''' <summary>
        ''' Key-ups of Alt, Ctrl and Shift are consumed and clear their flags; key-ups of other keys
        ''' return False.
        ''' </summary>
        Private Function HandleKeyUp(ByRef keyData As Integer) As Boolean

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")

            Dim handled As Boolean = True
            If mLandatorSphere Is Nothing Then

                mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " mLandatorSphere Is Nothing !")

                Return False
            End If

            mLastKeyDownCode = Windows.Forms.Keys.None

            Dim key As Windows.Forms.Keys
            key = keyData

            Select Case key


                ' An Alt key-up that arrives as an ordinary key-up gets the same handling as in
                ' HandleSysKeyUp, including clearing the Alt guard.
                Case Windows.Forms.Keys.Menu
                    mAltDown = False
                    mLastSystemKeyDownCode = Windows.Forms.Keys.None
                    mLandatorSphere.AddCommand("HandleAltUp")

                Case Windows.Forms.Keys.ControlKey
                    mCtrlDown = False

                Case Windows.Forms.Keys.ShiftKey
                    mShiftDown = False


                Case Else
                    handled = False

            End Select

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 2")

            Return handled

        End Function

        ''' <summary>
        ''' Alt and Ctrl system key-downs update state, and every other system key goes straight to
        ''' the Alt table. Shift has no case, so a Shift press sent as a system key does not set
        ''' mShiftDown.
        ''' </summary>
        Private Function HandleSysKeyDown(ByRef keyData As Integer) As Boolean

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")

            Dim handled As Boolean = True
            If mLandatorSphere Is Nothing Then

                mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " mLandatorSphere Is Nothing !")

                Return False
            End If

            Dim key As Windows.Forms.Keys
            key = keyData

            Select Case key

                Case Windows.Forms.Keys.Menu

                    ' Holding Alt repeats this message. The guard sends HandleAltDown once per
                    ' press, until an Alt key-up, any system key-up or SetKeyBoardMouse(False) clears it.
                    If mLastSystemKeyDownCode <> Windows.Forms.Keys.Menu Then

                        mAltDown = True
                        mLandatorSphere.AddCommand("HandleAltDown")
                        mLastSystemKeyDownCode = Windows.Forms.Keys.Menu
                    End If

                Case Windows.Forms.Keys.ControlKey
                    mCtrlDown = True

                Case Else
                    ' Routed here regardless of mAltDown; for example, a system key-down of Left
                    ' sends MoveLeft.
                    handled = HandleKeyDownAltModifier(key)

            End Select

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 2")

            Return handled

        End Function

        ''' <summary>
        ''' Mirrors the modifier handling of HandleKeyUp for system key-ups and returns False for
        ''' any other key.
        ''' </summary>
        Private Function HandleSysKeyUp(ByRef keyData As Integer) As Boolean

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 1")

            Dim handled As Boolean = True

            If mLandatorSphere Is Nothing Then

                mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " mLandatorSphere Is Nothing !")

                Return False
            End If

            mLastSystemKeyDownCode = Windows.Forms.Keys.None

            Dim key As Windows.Forms.Keys
            key = keyData

            Select Case key

                Case Windows.Forms.Keys.Menu
                    mAltDown = False
                    mLandatorSphere.AddCommand("HandleAltUp")

                Case Windows.Forms.Keys.ControlKey
                    mCtrlDown = False

                Case Windows.Forms.Keys.ShiftKey
                    mShiftDown = False

                Case Else
                    handled = False

            End Select

            mLog.WriteLog(System.Reflection.MethodBase.GetCurrentMethod().Name & " 2")

            Return handled

        End Function

    End Class

''' <summary>
''' Turns a command given as an array of words into actions on a 3D panel, or into events for the
''' host to handle, and reports the outcome through a return code plus two ByRef answer values.
''' HandleCmd dispatches on the first word to one handler per command group, and each handler then
''' switches on the second and often the third word. Handlers queue or send named commands to the
''' shared panel, read panel state and map it to an answer, or raise an event whose ByRef argument
''' lets a subscriber report back. A return of 0 means the command was taken. Unknown words fall
''' through to ErrorCode.NotSupported, and missing words mostly yield ErrorCode.ParamError.
''' </summary>
Public Class clsCommandSplit
    ''' <summary>
    ''' Panel passed to the constructor. Every handler issues its commands and state queries through
    ''' it, so it must be set before HandleCmd is called.
    ''' </summary>
    Dim m3DPanel As sceyeSphere_3D_Panel

#Region "vb.net events"


    ''' <summary>
    ''' Events raised for commands the panel does not carry out itself; the host subscribes to them.
    ''' The parameterless ones report nothing back, so the matching command returns 0 whether or not
    ''' a handler ran.
    ''' </summary>
    Public Event SwitchToManualscan()
    ''' <summary>
    ''' The ByRef Boolean lets a handler report whether the switch is possible. The caller starts it
    ''' at False.
    ''' </summary>
    Public Event SwitchToAutoscan(ByRef supported As Boolean)
    Public Event SwitchToMultiScan()
    Public Event SwitchToBookmode(ByRef supported As Boolean)
    Public Event Import()
    Public Event Export()
    Public Event Rename()
    Public Event Print()
    Public Event Mail()
    ''' <summary>
    ''' A handler signals failure by setting errorCode below zero, and the caller then returns that
    ''' value in AnswerID.
    ''' </summary>
    Public Event TwainAcquire(ByRef errorCode As Integer)
    ''' <summary>
    ''' A handler fills the ByRef string with the source list, which is passed back unchanged as
    ''' AnswerString.
    ''' </summary>
    Public Event TwainGetSourceList(ByRef strSourceLst As String)
    Public Event TwainSetSource(ByVal strSourceName As String)
    Public Event HotfolderSetPath(ByVal strPath As String)


    ''' <summary>
    ''' Raised by the "basic sidebar" commands with True for "show" and False for "hide".
    ''' </summary>
    Public Event EnableLeftSidebar(enable As Boolean)
    Public Event EnableRightSidebar(enable As Boolean)
    ''' <summary>
    ''' Carries the name of the settings tab to open. "basic settings" passes tab names, and "basic
    ''' exportprogress show" passes ExportDialog.
    ''' </summary>
    Public Event ShowSettings(tabname As String)
#End Region


    ''' <summary>
    ''' The panel is only stored here and is not checked for Nothing, so a missing panel shows up
    ''' later, when a handler calls into it.
    ''' </summary>
    Public Sub New(ByRef _3DPanel As sceyeSphere_3D_Panel)
        m3DPanel = _3DPanel
    End Sub

    ''' <summary>
    ''' Entry point. cmdArr holds the command words, for example {"sceye", "laser", "on"}. It
    ''' returns 0 on success or an error code, and the handlers overwrite AnswerID and AnswerString
    ''' with the reply.
    ''' </summary>
    Public Function HandleCmd(ByVal cmdArr As String(), ByRef AnswerID As Integer, ByRef AnswerString As String) As Integer

        ' Every handler reads cmdArr(1) without its own length check, so this guard keeps them
        ' from indexing past the end. A one-word command such as {"sceye"} is rejected here.
        If cmdArr.Length < 2 Then
            Return ErrorCode.NotSupported
        End If


        ' A group name that matches none of the cases falls out of the Select and ends as
        ' NotSupported.
        Select Case cmdArr(0)
            Case "sceye"
                Return HandleSceye(cmdArr, AnswerID, AnswerString)
            Case "basic"
                Return HandleBasic(cmdArr, AnswerID, AnswerString)
            Case "edit"
                Return HandleEdit(cmdArr, AnswerID, AnswerString)
            Case "doc"
                Return HandleDoc(cmdArr, AnswerID, AnswerString)
            Case "page"
                Return HandlePage(cmdArr, AnswerID, AnswerString)
            Case "trash"
                ' Trash and clipboard are handled inline. A second word other than show or hide
                ' drops through to NotSupported, and this path does not reset AnswerID or
                ' AnswerString.
                If cmdArr.Length > 1 Then
                    If cmdArr(1) = "show" Then
                        m3DPanel.AddCommand("OpenDustBin")
                        Return 0
                    End If
                    If cmdArr(1) = "hide" Then
                        m3DPanel.AddCommand("CloseDustBin")
                        Return 0
                    End If
                End If
            Case "clipboard"
                If cmdArr.Length > 1 Then
                    If cmdArr(1) = "show" Then
                        m3DPanel.AddCommand("OpenPasteBin")
                        Return 0
                    End If
                    If cmdArr(1) = "hide" Then
                        m3DPanel.AddCommand("ClosePasteBin")
                        Return 0
                    End If
                End If
            Case "touch"
                ' The touch and twain handlers read cmdArr(2) directly, so the three-word minimum
                ' is enforced here rather than inside them.
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Return HandleTouch(cmdArr, AnswerID, AnswerString)
            Case "twain"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Return HandleTwain(cmdArr, AnswerID, AnswerString)
            Case "hotfolder"
                If cmdArr.Length < 2 Then Return ErrorCode.ParamError
                Return HandleHotfolder(cmdArr, AnswerID, AnswerString)
        End Select

        Return ErrorCode.NotSupported
    End Function

    ''' <summary>
    ''' Handles "twain source ..." commands. Only "source" is recognised as the second word, and any
    ''' unrecognised second or third word returns NotSupported.
    ''' </summary>
    Private Function HandleTwain(ByVal cmdArr As String(), ByRef AnswerID As Integer, ByRef AnswerString As String) As Integer
        ' Reset so that the caller's earlier values never come back as this call's reply. Every
        ' handler begins this way.
        AnswerID = 0
        AnswerString = ""

        Select Case cmdArr(1)
            Case "source"
                Select Case cmdArr(2)
                    Case "acquire"
                        ' err starts at 99, so without a handler, or with a handler that leaves it
                        ' non-negative, the acquire counts as done and no error text is set.
                        Dim err As Integer = 99
                        RaiseEvent TwainAcquire(err)
                        ' Example: a handler that sets err to -3 yields AnswerID -3, the not-ready
                        ' text and a return of -5, which is a literal value rather than an
                        ' ErrorCode member.
                        If err < 0 Then
                            AnswerString = "Twain scanner not ready"
                            AnswerID = err
                            Return -5
                        End If
                        Return 0
                    Case "ready"


                    Case "getlist"
                        Dim srcLst = ""
                        ' Under an attached debugger no event is raised. A fixed explanatory text
                        ' is returned instead, still with result 0.
                        If System.Diagnostics.Debugger.IsAttached Then
                            srcLst = "this function is not avaible in debug session"
                        Else
                            RaiseEvent TwainGetSourceList(srcLst)
                        End If

                        AnswerString = srcLst
                        Return 0
                    Case "set"
                        ' The source name is the fourth word, for example {"twain", "source",
                        ' "set", "MyScanner"}. It is passed to the event as is, and 0 is returned
                        ' without any confirmation from the handler.
                        If cmdArr.Length > 3 Then
                            RaiseEvent TwainSetSource(cmdArr(3))
                            Return 0
                        Else
                            Return ErrorCode.ParamError
                        End If
                End Select
        End Select
        Return ErrorCode.NotSupported
    End Function

    ''' <summary>
    ''' Handles "hotfolder on|off|set". On and off start and stop the panel's hot folder by direct
    ''' method calls.
    ''' </summary>
    Private Function HandleHotfolder(ByVal cmdArr As String(), ByRef AnswerID As Integer, ByRef AnswerString As String) As Integer
        AnswerID = 0
        AnswerString = ""
        Select Case cmdArr(1)
            Case "on"
                m3DPanel.StartHotFolder()
                Return 0
            Case "off"
                m3DPanel.StopHotFolder()
                Return 0
            Case "set"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                ' The path is written to the global setting first and then pushed to the panel as
                ' a value change, so both the stored setting and the live value receive it. Only
                ' cmdArr(2) is used, and any further words are ignored.
                m3DPanel.SetGlobalSetting("HotFolder|Path", cmdArr(2))
                m3DPanel.SendValueChangeCommand("SetHotFoldePath", cmdArr(2))
                Return 0
        End Select
        Return ErrorCode.NotSupported
    End Function

    ''' <summary>
    ''' Handles scanner-device commands grouped by the second word. Setters send fixed command names
    ''' to the panel. Getters read a panel state string and either copy it, convert it to a number
    ''' for AnswerID, or map known values to words in AnswerString.
    ''' </summary>
    Private Function HandleSceye(ByVal cmdArr As String(), ByRef AnswerID As Integer, ByRef AnswerString As String) As Integer

        AnswerID = 0
        AnswerString = ""

        Select Case cmdArr(1)
            Case "scan"
                ' Each sub-group needs a third word and returns ParamError without one. A third
                ' word that matches no case drops to NotSupported at the end of the method.
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "now"

                        ' "now" is the only scan word and sends a manual scan command; any other
                        ' third word returns NotSupported.
                        m3DPanel.SendCommand("Sceye.Scan.Manual")
                        Return 0
                End Select
            Case "laser"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "off"
                        m3DPanel.SendCommand("Sceye.Laser.Off")
                        Return 0
                    Case "on"
                        m3DPanel.SendCommand("Sceye.Laser.On")
                        Return 0
                    Case "state"
                        ' CInt converts the state string. A value that is not numeric makes CInt
                        ' throw, and the exception escapes HandleCmd rather than becoming an error
                        ' code.
                        AnswerID = CInt(m3DPanel.GetState("Sceye.Laser.State"))
                        Return 0
                End Select
            Case "light"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "off"
                        m3DPanel.SendCommand("Sceye.Light.Off")
                        Return 0
                    Case "on"
                        m3DPanel.SendCommand("Sceye.Light.On")
                        Return 0
                    Case "state"
                        AnswerID = CInt(m3DPanel.GetState("Sceye.Light.State"))
                        Return 0
                End Select
            Case "colormode"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "colour"
                        ' Each colour mode word sends its own fixed command, and the getvalue
                        ' branch below maps the stored state back to these same words.
                        m3DPanel.SendCommand("Sceye.ScanColor.Color")
                        Return 0
                    Case "greyscale"
                        m3DPanel.SendCommand("Sceye.ScanColor.Greyscale")
                        Return 0
                    Case "bw"
                        m3DPanel.SendCommand("Sceye.ScanColor.BlackWhite")
                        Return 0
                    Case "getvalue"
                        ' The numeric states 1, 2 and 3 map back to the words accepted as setters.
                        ' Any other number leaves AnswerString empty yet still returns 0.
                        Select Case CInt(m3DPanel.GetState("Sceye.ColorMode.State"))
                            Case 1
                                AnswerString = "colour"
                            Case 2
                                AnswerString = "greyscale"
                            Case 3
                                AnswerString = "bw"
                        End Select
                        Return 0
                End Select
            Case "resolution"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "100dpi"
                        m3DPanel.SendCommand("Sceye.ScanDPI.100")
                        Return 0
                    Case "200dpi"
                        m3DPanel.SendCommand("Sceye.ScanDPI.200")
                        Return 0
                    Case "300dpi"
                        m3DPanel.SendCommand("Sceye.ScanDPI.300")
                        Return 0
                    Case "400dpi"

                        ' 400 dpi is refused only when isA3 returns zero, which answers "not
                        ' supported" with NotSupported. The 100 to 300 dpi settings are sent
                        ' without this check.
                        If m3DPanel.isA3() <> 0 Then
                            m3DPanel.SendCommand("Sceye.ScanDPI.400")
                            AnswerString = "done"
                            Return 0
                        Else
                            AnswerString = "not supported"
                            Return ErrorCode.NotSupported
                        End If

                    Case "getvalue"
                        AnswerID = CInt(m3DPanel.GetState("Sceye.SaveDPI.State"))
                        Return 0
                End Select

            Case "mode"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "manual"
                        ' The manual and multiscan switches return 0 as soon as the event is
                        ' raised, whether or not any handler acted.
                        RaiseEvent SwitchToManualscan()
                        Return 0
                    Case "autoscan"
                        ' supported starts as False, so the mode counts as unsupported unless a
                        ' handler sets it to True. The same applies when no handler is attached.
                        Dim supported As Boolean = False
                        RaiseEvent SwitchToAutoscan(supported)
                        If supported Then
                            AnswerString = "done"
                            Return 0
                        Else
                            AnswerString = "not supported"
                            Return ErrorCode.NotSupported
                        End If
                    Case "multiscan"
                        RaiseEvent SwitchToMultiScan()
                        Return 0
                    ' Works like autoscan: the switch succeeds only if a handler sets supported to
                    ' True.
                    Case "bookmode"
                        Dim supported As Boolean = False
                        RaiseEvent SwitchToBookmode(supported)
                        If supported Then
                            AnswerString = "done"
                            Return 0
                        Else
                            AnswerString = "not supported"
                            Return ErrorCode.NotSupported
                        End If
                    Case "getvalue"
                        ' The raw state string is returned without mapping, unlike colormode and
                        ' autocrop.
                        AnswerString = m3DPanel.GetState("Sceye.Scan.State")
                        Return 0
                End Select
            Case "textfilter"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "on"
                        m3DPanel.SendCommand("Sceye.Filter.Text.On")
                        Return 0
                    Case "off"
                        m3DPanel.SendCommand("Sceye.Filter.Text.Off")
                        Return 0
                    Case "state"
                        Dim state As String = m3DPanel.GetState("Sceye.Filter.State")
                        ' CDbl parses the state, so a value equal to 2 gives AnswerID 1 and any
                        ' other number gives 0. Non-numeric text makes CDbl throw.
                        If CDbl(state) = 2 Then
                            AnswerID = 1
                        Else
                            AnswerID = 0
                        End If
                        Return 0
                End Select
            Case "autocrop"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "on"
                        m3DPanel.SendCommand("Sceye.Autocrop.On")
                        Return 0
                    Case "off"
                        m3DPanel.SendCommand("Sceye.Autocrop.No")
                        Return 0
                    Case "intellicrop"
                        m3DPanel.SendCommand("Sceye.Autocrop.Intelligent")
                        Return 0
                    Case "getvalue"
                        Dim Value As String = m3DPanel.GetState("Sceye.Autocrop.State")
                        ' Only the state strings "0", "1" and "3" produce an answer. Any other
                        ' value, for example "2", leaves the inner Select, and the method returns
                        ' NotSupported.
                        Select Case Value
                            Case "0"
                                AnswerString = "off"
                                Return 0
                            Case "1"
                                AnswerString = "on"
                                Return 0
                            Case "3"
                                AnswerString = "intellicrop"
                                Return 0
                        End Select
                End Select
            Case "rotation"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "left"
                        ' Rotation commands are gated by isA3 in the same way as 400 dpi. On
                        ' refusal only "left" also sets AnswerID to -1, while "right" and
                        ' "landscape" leave it at 0.
                        If m3DPanel.isA3() <> 0 Then
                            m3DPanel.SendCommand("Sceye.Rotate.Left")
                            AnswerString = "done"
                        Else
                            AnswerString = "not supported"
                            AnswerID = -1
                            Return ErrorCode.NotSupported
                        End If
                        Return 0
                    Case "right"
                        If m3DPanel.isA3() <> 0 Then
                            m3DPanel.SendCommand("Sceye.Rotate.Right")
                            AnswerString = "done"
                            Return 0
                        Else
                            AnswerString = "not supported"
                            Return ErrorCode.NotSupported
                        End If

                    Case "landscape"
                        If m3DPanel.isA3() <> 0 Then
                            m3DPanel.SendCommand("Sceye.Rotate.Landscape")
                            AnswerString = "done"
                        Else
                            AnswerString = "not supported"
                            Return ErrorCode.NotSupported
                        End If

                        Return 0
                    Case "getvalue"
                        Dim Value As String = m3DPanel.GetState("Sceye.Rotation.State")
                        ' States "1" to "3" map to landscape, left and right. Any other value
                        ' still returns 0 with an empty AnswerString, unlike autocrop, where it
                        ' yields NotSupported.
                        Select Case Value
                            Case "1"
                                AnswerString = "landscape"
                            Case "2"
                                AnswerString = "left"
                            Case "3"
                                AnswerString = "right"
                        End Select
                        Return 0
                End Select
            Case "brightness"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "auto"
                        ' Auto brightness needs a fourth word, on or off. Any other fourth word
                        ' returns NotSupported.
                        If cmdArr.Length < 4 Then Return ErrorCode.ParamError
                        Select Case cmdArr(3)
                            Case "on"
                                m3DPanel.SendCommand("Sceye.AutoBrightness.On")
                                Return 0
                            Case "off"
                                m3DPanel.SendCommand("Sceye.AutoBrightness.Off")
                                Return 0
                        End Select
                    Case "getvalue"
                        Dim Value As String
                        Value = m3DPanel.GetState("Sceye.Brightness.State")
                        Dim iVal As Integer
                        ' Unlike the laser and light getters, a non-numeric state here becomes
                        ' InternalError instead of an exception.
                        If Not Integer.TryParse(Value, iVal) Then
                            Return ErrorCode.InternalError
                        End If
                        AnswerID = iVal
                        Return 0
                    Case "setvalue"
                        If cmdArr.Length < 4 Then Return ErrorCode.ParamError
                        Dim Value As Integer = -1

                        If Not Integer.TryParse(cmdArr(3), Value) Then
                            Return ErrorCode.ParamError
                        End If

                        ' The accepted range is 0 to 27 inclusive. "27" is sent as "27", while
                        ' "28", "-1" or "abc" return ParamError and nothing is sent. CStr formats
                        ' the parsed number again, so "007" is sent as "7".
                        If Value < 0 Or Value > 27 Then
                            Return ErrorCode.ParamError
                        End If

                        m3DPanel.SendValueChangeCommand("Sceye.Brightness", CStr(Value))
                        Return 0

                End Select

            Case "contrast"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "auto"
                        If cmdArr.Length < 4 Then Return ErrorCode.ParamError
                        Select Case cmdArr(3)
                            Case "on"
                                ' Turning auto contrast on first sets the contrast value to 20 and
                                ' only then sends AutoContrast.On. Turning it off leaves the value
                                ' untouched.
                                m3DPanel.SendValueChangeCommand("Sceye.Contrast", "20")
                                m3DPanel.SendCommand("Sceye.AutoContrast.On")
                                Return 0
                            Case "off"
                                m3DPanel.SendCommand("Sceye.AutoContrast.Off")
                                Return 0
                        End Select
                    Case "getvalue"
                        ' Read through GetIntState, so no string conversion happens here.
                        AnswerID = m3DPanel.GetIntState("Sceye.Contrast.State")
                        Return 0
                    Case "setvalue"
                        If cmdArr.Length < 4 Then Return ErrorCode.ParamError
                        Dim Value As Integer = -1

                        If Not Integer.TryParse(cmdArr(3), Value) Then
                            Return ErrorCode.ParamError
                        End If

                        ' Contrast accepts 0 to 100 inclusive: "100" is sent as "100", and "101"
                        ' returns ParamError.
                        If Value < 0 Or Value > 100 Then
                            Return ErrorCode.ParamError
                        End If

                        m3DPanel.SendValueChangeCommand("Sceye.Contrast", CStr(Value))
                        Return 0
                End Select


            Case "connected"
                ' No third word is needed. States "2" and "3" both report AnswerID 1, and every
                ' other value reports 0.
                Dim state As String = m3DPanel.GetState("Sceye.Connection.State")
                Select Case state
                    Case "3"
                        AnswerID = 1
                    Case "2"
                        AnswerID = 1
                    Case Else
                        AnswerID = 0
                End Select
                Return 0
            Case "type"
                ' A negative isA3 result returns NotSupported. A result of 1 answers A3, and any
                ' other non-negative value, such as 0, answers A4.
                Dim type As Integer = m3DPanel.isA3()
                If type < 0 Then
                    Return ErrorCode.NotSupported
                Else
                    If (type = 1) Then
                        AnswerString = "A3"
                    Else
                        AnswerString = "A4"
                    End If
                    Return 0
                End If
            Case "armstatus"
                Dim state As String = m3DPanel.GetState("Sceye.ArmStatus")
                ' The mapping is inverted: state "1" gives AnswerID 0 and state "0" gives 1. Any
                ' other state leaves the Select and returns NotSupported.
                Select Case state
                    Case "1"
                        AnswerID = 0
                        Return 0
                    Case "0"
                        AnswerID = 1
                        Return 0
                End Select
            Case "snr"
                ' The state string is passed through unchanged as AnswerString.
                AnswerString = m3DPanel.GetState("Sceye.Snr")
                Return 0

        End Select
        Return ErrorCode.NotSupported
    End Function
    ''' <summary>
    ''' Handles "edit" commands on the current selection. Each recognised word queues one panel
    ''' command with AddCommand.
    ''' </summary>
    Private Function HandleEdit(ByVal cmdArr As String(), ByRef AnswerID As Integer, ByRef AnswerString As String) As Integer
        AnswerID = 0
        AnswerString = ""
        Select Case cmdArr(1)
            Case "copy"
                m3DPanel.AddCommand("CopySelectedPage")
                Return 0
            Case "cut"
                m3DPanel.AddCommand("CutSelectedPage")
                Return 0
            Case "paste"
                ' Queues the same command as "page paste".
                m3DPanel.AddCommand("PasteFromClippboard")
                Return 0
            Case "delete"
                m3DPanel.AddCommand("DeleteSelectedTry")
                Return 0
            Case "trash"
                ' Clearing the trash or the clipboard needs the third word "clear". A missing
                ' third word returns ParamError, and any other word returns NotSupported.
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "clear"
                        m3DPanel.AddCommand("ClearTrash")
                        Return 0
                End Select
            Case "clipboard"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "clear"
                        m3DPanel.AddCommand("ClearClip")
                        Return 0
                End Select
        End Select
        Return ErrorCode.NotSupported
    End Function

    ''' <summary>
    ''' Handles general UI commands: loading, navigation, sidebars, settings dialogs and archive
    ''' cleanup. Sidebar and settings requests are raised as events for the host, and the others go
    ''' to the panel.
    ''' </summary>
    Private Function HandleBasic(ByVal cmdArr As String(), ByRef AnswerID As Integer, ByRef AnswerString As String) As Integer
        AnswerID = 0
        AnswerString = ""
        Select Case cmdArr(1)
            Case "load"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "default"
                        m3DPanel.AddCommand("InitLoading")
                        Return 0
                End Select
            Case "nav"
                ' Short nav and sidebar commands return NotSupported rather than ParamError, so
                ' callers see a different code here than for the other sub-groups.
                If cmdArr.Length < 3 Then
                    Return ErrorCode.NotSupported
                End If
                Select Case cmdArr(2)
                    Case "left"
                        ' Left and right step between items with SelectPrev and SelectNext. Up and
                        ' down step between documents with SelectPrevDoc and SelectNextDoc.
                        m3DPanel.AddCommand("SelectPrev")

                        Return 0
                    Case "right"
                        m3DPanel.AddCommand("SelectNext")
                        Return 0
                    Case "up"
                        m3DPanel.AddCommand("SelectPrevDoc")
                        Return 0
                    Case "down"
                        m3DPanel.AddCommand("SelectNextDoc")
                        Return 0
                End Select

            Case "sidebar"
                ' Sidebar commands need four words, such as {"basic", "sidebar", "left", "show"}.
                ' A fourth word other than show or hide returns NotSupported.
                If cmdArr.Length < 4 Then
                    Return ErrorCode.NotSupported
                End If
                Select Case cmdArr(2)
                    Case "left"
                        If cmdArr(3) = "show" Then
                            RaiseEvent EnableLeftSidebar(True)
                            Return 0
                        ElseIf cmdArr(3) = "hide" Then
                            RaiseEvent EnableLeftSidebar(False)
                            Return 0
                        End If
                    Case "right"
                        If cmdArr(3) = "show" Then
                            RaiseEvent EnableRightSidebar(True)
                            Return 0
                        ElseIf cmdArr(3) = "hide" Then
                            RaiseEvent EnableRightSidebar(False)
                            Return 0
                        End If
                End Select

            Case "exportprogress"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "show"
                        RaiseEvent ShowSettings("ExportDialog")
                        Return 0
                End Select

            Case "settings"
                If cmdArr.Length < 4 Then Return ErrorCode.ParamError
                ' The fourth word must be "show", and it is checked before the tab name. An
                ' unknown tab name with "show" drops to NotSupported.
                If cmdArr(3) = "show" Then
                    Select Case cmdArr(2)
                        Case "twain"
                            RaiseEvent ShowSettings("Twain")
                            Return 0
                        Case "general"
                            ' The general and exportprogress tab names raise ShowSettings with the
                            ' same empty argument, whereas "basic exportprogress show" passes
                            ' ExportDialog.
                            RaiseEvent ShowSettings("")
                            Return 0
                        Case "licence"
                            RaiseEvent ShowSettings("Licence")
                            Return 0
                        Case "exportprogress"
                            RaiseEvent ShowSettings("")
                            Return 0
                    End Select
                Else
                    Return ErrorCode.NotSupported
                End If

            Case "archive"
                If cmdArr.Length < 3 Then Return ErrorCode.ParamError
                Select Case cmdArr(2)
                    Case "cleanup"
                        ' Calls the panel's CleanUpArchive method rather than queuing a named
                        ' command, and reports 0 once the call returns.
                        m3DPanel.CleanUpArchive()
                        Return 0
                End Select

        End Select

        Return ErrorCode.NotSupported
    End Function

    ''' <summary>
    ''' Handles document-level commands. Creating, opening, closing, selecting, splitting and
    ''' merging are queued on the panel. Import, export, rename, mail and print are raised as events
    ''' and reported as done without any feedback.
    ''' </summary>
    Private Function HandleDoc(ByVal cmdArr As String(), ByRef AnswerID As Integer, ByRef AnswerString As String) As Integer
        AnswerID = 0
        AnswerString = ""
        Select Case cmdArr(1)
            Case "pin"
                ' With exactly two words, the marked document is selected. A third word of all or
                ' none selects or deselects every document, and any other third word returns
                ' NotSupported.
                If cmdArr.Length <= 2 Then
                    m3DPanel.AddCommand("SelectMarkedDoc")
                    Return 0
                Else
                    Select Case cmdArr(2)
                        Case "all"
                            m3DPanel.AddCommand("SelectAllDocs")
                            Return 0
                        Case "none"
                            m3DPanel.AddCommand("DeSelectAllDocs")
                            Return 0
                    End Select
                End If

            Case "new"
                m3DPanel.AddCommand("Doc.New")
                Return 0
            Case "open"
                m3DPanel.AddCommand("OpenDoc")
                Return 0
            Case "close"
                m3DPanel.AddCommand("CloseDoc")
                Return 0
            Case "import"
                RaiseEvent Import()
                Return 0
            Case "export"
                RaiseEvent Export()
                Return 0
            Case "rename"
                RaiseEvent Rename()
                Return 0
            Case "mail"
                RaiseEvent Mail()
                Return 0
            Case "print"
                RaiseEvent Print()
                Return 0
            Case "setscrollpos"
                'not supported yet
                Return 0
            Case "split"
                ' Split and merge reuse the panel commands named Enter and Backspace.
                m3DPanel.AddCommand("Enter")
                Return 0
            Case "merge"
                m3DPanel.AddCommand("Backspace")
                Return 0
        End Select
        Return ErrorCode.NotSupported
    End Function

    ''' <summary>
    ''' Handles view and editing commands for the selected page. Every recognised word queues one
    ''' panel command.
    ''' </summary>
    Private Function HandlePage(ByVal cmdArr As String(), ByRef AnswerID As Integer, ByRef AnswerString As String) As Integer
        AnswerID = 0
        AnswerString = ""
        Select Case cmdArr(1)
            Case "zoom2fit"
                m3DPanel.AddCommand("Zoom2Fit")
                Return 0
            Case "zoomout"
                m3DPanel.AddCommand("ZoomOut")
                Return 0
            Case "rotate"
                ' Rotate and move need a third word. Without it, NotSupported is returned rather
                ' than ParamError.
                If cmdArr.Length < 3 Then
                    Return ErrorCode.NotSupported
                End If
                Select Case cmdArr(2)
                    Case "left"
                        m3DPanel.AddCommand("RotateLeft")
                        Return 0
                    Case "right"
                        m3DPanel.AddCommand("RotateRight")
                        Return 0
                End Select
            Case "move"
                If cmdArr.Length < 3 Then
                    Return ErrorCode.NotSupported
                End If
                Select Case cmdArr(2)
                    Case "start"
                        ' Start and end queue the paired HandleAltDown and HandleAltUp commands,
                        ' while the four directions each queue a single move step.
                        m3DPanel.AddCommand("HandleAltDown")
                        Return 0
                    Case "end"
                        m3DPanel.AddCommand("HandleAltUp")
                        Return 0
                    Case "left"
                        m3DPanel.AddCommand("MoveLeft")
                        Return 0
                    Case "right"
                        m3DPanel.AddCommand("MoveRight")
                        Return 0
                    Case "up"
                        m3DPanel.AddCommand("MoveUp")
                        Return 0
                    Case "down"
                        m3DPanel.AddCommand("MoveDown")
                        Return 0
                End Select
            Case "paste"
                m3DPanel.AddCommand("PasteFromClippboard")
                Return 0

            Case "delete"
                ' Queues DeleteSelectedPage, whereas "edit delete" queues DeleteSelectedTry.
                m3DPanel.AddCommand("DeleteSelectedPage")
                Return 0

        End Select
        Return ErrorCode.NotSupported
    End Function

    ''' <summary>
    ''' Enables, disables or reports external touch input on the panel. HandleCmd has already
    ''' ensured three words, so cmdArr(2) is read here without a further check.
    ''' </summary>
    Private Function HandleTouch(ByVal cmdArr As String(), ByRef AnswerID As Integer, ByRef AnswerString As String) As Integer
        AnswerID = 0
        AnswerString = ""
        Select Case cmdArr(1)
            Case "3d"
                Select Case cmdArr(2)
                    Case "activate"
                        m3DPanel.SetExternalTouchEnable(True)
                        Return 0
                    Case "deactivate"
                        m3DPanel.SetExternalTouchEnable(False)
                        Return 0
                    Case "state"
                        Dim state As Boolean = m3DPanel.GetExternalTouchEnabled()
                        ' The panel's Boolean is reported as AnswerID 1 for enabled and 0 for
                        ' disabled.
                        If state Then
                            AnswerID = 1
                        Else
                            AnswerID = 0
                        End If
                        Return 0
                End Select
        End Select
        Return ErrorCode.NotSupported
    End Function
End Class

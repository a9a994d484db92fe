''' <summary>
''' Host commands (jobs 3-12, 14, 15, 18, 28) through SendCmd, clsCommandSplit, the 3D panel, the preview
''' and the camera stand-in, and the rules of clsCommandSplit they rest on.
''' </summary>
Public Class CommandTests

    ''' <summary>Sends cmd and returns what the engine and camera stand-ins printed meanwhile.</summary>
    Private Shared Function Said(ByVal h As Host, ByVal cmd As String, Optional ByRef answer As String = Nothing) As String
        Dim a As String = Nothing
        Said = Host.Capture(Sub() a = h.Send(cmd))
        answer = a
    End Function

    Private Shared Function Id(ByVal h As Host, ByVal cmd As String) As Integer
        Dim i As Integer = 99
        h.Send(cmd, i)
        Assert.Equal(0, h.Returned)
        Return i
    End Function

    Private Shared Function Rc(ByVal h As Host, ByVal cmd As String) As Integer
        h.Send(cmd)
        Return h.Returned
    End Function

    ' Jobs 3 (laser), 4 (light), 7 (text filter): on/off reach the camera, state reads back 1/0.
    <Theory>
    <InlineData("laser")>
    <InlineData("light")>
    <InlineData("textfilter")>
    Public Sub SwitchReadsBackFromTheCamera(ByVal word As String)
        Using h = Host.Start()
            Assert.Equal(0, Rc(h, "sceye." & word & ".on"))
            Assert.Equal(1, Id(h, "sceye." & word & ".state"))
            Assert.Equal(0, Rc(h, "sceye." & word & ".off"))
            Assert.Equal(0, Id(h, "sceye." & word & ".state"))
        End Using
    End Sub

    ' Jobs 5 (colour mode) and 8 (crop): each word set is the word getvalue answers.
    <Theory>
    <InlineData("colormode", "greyscale bw colour")>
    <InlineData("autocrop", "intellicrop on off")>
    Public Sub ModeReadsBackTheWordSet(ByVal group As String, ByVal words As String)
        Using h = Host.Start()
            For Each w In words.Split(" "c)
                Assert.Equal(0, Rc(h, "sceye." & group & "." & w))
                Assert.Equal(w, h.Send("sceye." & group & ".getvalue"))
            Next
        End Using
    End Sub

    ' Job 6: 100..300 dpi everywhere, 400 dpi only on A3.
    <Fact>
    Public Sub ResolutionAllows400dpiOnlyOnA3()
        Using h = Host.Start()
            Assert.Equal(0, Rc(h, "sceye.resolution.200dpi"))
            Assert.Equal("not supported", h.Send("sceye.resolution.400dpi"))
            Assert.Equal(-1, h.Returned)
            Assert.Equal(200, Id(h, "sceye.resolution.getvalue"))
        End Using
        Using h = Host.Start(True)
            Assert.Equal("A3", h.Send("sceye.type"))
            Assert.Equal("done", h.Send("sceye.resolution.400dpi"))
            Assert.Equal(400, Id(h, "sceye.resolution.getvalue"))
        End Using
    End Sub

    ' Job 9: rotation is refused on A4 and reaches the camera on A3.
    <Fact>
    Public Sub RotationOnlyOnA3()
        Using h = Host.Start()
            For Each w In {"left", "right", "landscape"}
                Assert.Equal("not supported", h.Send("sceye.rotation." & w))
            Next
        End Using
        Using h = Host.Start(True)
            Dim answer As String = Nothing
            Assert.Contains("camera: SetSpecialFeatures(300, 1)", Said(h, "sceye.rotation.right", answer))
            Assert.Equal("done", answer)
            Assert.Equal("done", h.Send("sceye.rotation.left"))
            Assert.Equal("done", h.Send("sceye.rotation.landscape"))
        End Using
    End Sub

    ' Job 10: auto on/off reach the camera; setvalue accepts 0..27, else -3.
    <Fact>
    Public Sub BrightnessAutoAndRange()
        Using h = Host.Start()
            Assert.Contains("camera: SetBrightness(65536)", Said(h, "sceye.brightness.auto.on"))
            Assert.Matches("camera: SetBrightness\(\d{1,2}\)", Said(h, "sceye.brightness.auto.off"))
            Assert.Equal(0, Rc(h, "sceye.brightness.setvalue.27"))
            Assert.Equal(27, Id(h, "sceye.brightness.getvalue"))
            Assert.Equal(0, Rc(h, "sceye.brightness.setvalue.0"))
            Assert.Equal(-3, Rc(h, "sceye.brightness.setvalue.28"))
            Assert.Equal(-3, Rc(h, "sceye.brightness.setvalue.-1"))
            Assert.Equal(0, Id(h, "sceye.brightness.getvalue"))
        End Using
    End Sub

    ' Job 11: setvalue accepts 0..100, else -3; auto on sets the camera's contrast to 20.
    <Fact>
    Public Sub ContrastAutoAndRange()
        Using h = Host.Start()
            Assert.Equal(0, Rc(h, "sceye.contrast.setvalue.100"))
            Assert.Equal(-3, Rc(h, "sceye.contrast.setvalue.101"))
            Assert.Equal(100, Id(h, "sceye.contrast.getvalue"))
            Assert.Equal(0, Rc(h, "sceye.contrast.auto.on"))
            Assert.Equal(20, Id(h, "sceye.contrast.getvalue"))
            Assert.Equal(0, Rc(h, "sceye.contrast.auto.off")) ' the stored auto setting is left off for later sessions
        End Using
    End Sub

    ' Job 12: connection, type, arm status (the camera's open arm 0 reads as 1) and serial number.
    <Fact>
    Public Sub CameraStatus()
        Using h = Host.Start()
            Assert.Equal(1, Id(h, "sceye.connected"))
            Assert.Equal("A4", h.Send("sceye.type"))
            Assert.Equal(1, Id(h, "sceye.armstatus"))
            Assert.Equal("SC_511_3141_5926", h.Send("sceye.snr"))
        End Using
    End Sub

    ' Job 14: manual and multiscan reach engine and camera; autoscan stays behind its licence;
    ' book mode only on A3.
    <Fact>
    Public Sub ScanModes()
        Using h = Host.Start()
            Assert.Contains("engine: SetIntSetting(Sceye.AutoScan, 0)", Said(h, "sceye.mode.manual"))
            Dim answer As String = Nothing
            Assert.DoesNotContain("Sceye.AutoScan, 1", Said(h, "sceye.mode.autoscan", answer))
            Assert.Equal("not supported", answer)
            Assert.Equal(-1, h.Returned)
            Assert.Contains("camera: SetAutoDetection(4)", Said(h, "sceye.mode.multiscan"))
            Assert.Equal("False", h.Send("sceye.mode.getvalue"))
            Assert.Equal("not supported", h.Send("sceye.mode.bookmode"))
            Assert.Equal(-1, h.Returned)
        End Using
        Using h = Host.Start(True)
            Dim answer As String = Nothing
            Assert.Contains("camera: SetSpecialFeatures(13, 1)", Said(h, "sceye.mode.bookmode", answer))
            Assert.Equal("done", answer)
        End Using
    End Sub

    ' Job 15: each direction becomes its engine command.
    <Fact>
    Public Sub NavigationReachesTheEngine()
        Using h = Host.Start()
            For Each p In {"left SelectPrev", "right SelectNext", "up SelectPrevDoc", "down SelectNextDoc"}
                Dim w = p.Split(" "c)
                Assert.Contains("engine: AddCommand(" & w(1) & ")", Said(h, "basic.nav." & w(0)))
                Assert.Equal(0, h.Returned)
            Next
        End Using
    End Sub

    ' Job 18: left sizes the settings column 0; right sizes only the zoom column 4, the 3D view keeps its percent column 2.
    <Fact>
    Public Sub SidebarsShowAndHide()
        Using h = Host.Start()
            Dim cols = h.Sphere.Controls.OfType(Of TableLayoutPanel)().Single().ColumnStyles
            h.Send("basic.sidebar.left.hide")
            Assert.Equal(0, cols(0).Width)
            h.Send("basic.sidebar.left.show")
            Assert.Equal(100, cols(0).Width)
            h.Send("basic.sidebar.right.hide")
            Assert.Equal(0, cols(4).Width)
            Assert.Equal(SizeType.Percent, cols(2).SizeType)
            Assert.Equal(100, cols(2).Width)
            h.Send("basic.sidebar.right.show")
            Assert.Equal(50, cols(4).Width)
        End Using
    End Sub

    ' Job 28: activate/deactivate switch the 3D panel's external touch; state answers.
    <Fact>
    Public Sub TouchActivateDeactivate()
        Using h = Host.Start()
            Dim panel = CType(Host.Field(h.Sphere, "_m3DPanel"), jaltaVel.sceyeSphere_3D_Panel)
            Assert.Equal(0, Rc(h, "touch.3d.deactivate"))
            Assert.False(panel.GetExternalTouchEnabled())
            Assert.Equal(0, Id(h, "touch.3d.state"))
            Assert.Equal(0, Rc(h, "touch.3d.activate"))
            Assert.True(panel.GetExternalTouchEnabled())
            Assert.Equal(1, Id(h, "touch.3d.state"))
        End Using
    End Sub

    ' clsCommandSplit: unknown words give -1 (an unknown group leaves the caller's answer, a handler clears it);
    ' missing or unparsable values give -3 (also a group of two words that needs a third), but nav and
    ' sidebar answer -1 when short.
    <Fact>
    Public Sub UnknownWordsAndMissingValues()
        Using h = Host.Start()
            Dim i As Integer = 7
            h.Send("foo.bar", i)
            Assert.Equal(-1, h.Returned)
            Assert.Equal(7, i)
            h.Send("sceye.laser.blink", i)
            Assert.Equal(-1, h.Returned)
            Assert.Equal(0, i)
            Assert.All({"sceye.colormode.purple", "sceye.brightness.auto.maybe", "sceye.contrast.auto.maybe", "basic.nav",
                        "basic.nav.back", "basic.sidebar.left", "basic.sidebar.right.open", "touch.3d.pinch"},
                       Sub(c) Assert.Equal(-1, Rc(h, c)))
            Assert.All({"sceye.scan", "sceye.laser", "sceye.resolution", "sceye.contrast", "sceye.brightness.auto", "sceye.brightness.setvalue", "sceye.brightness.setvalue.x",
                        "sceye.contrast.auto", "sceye.contrast.setvalue", "sceye.contrast.setvalue.x", "touch.3d"},
                       Sub(c) Assert.Equal(-3, Rc(h, c)))
        End Using
    End Sub

End Class

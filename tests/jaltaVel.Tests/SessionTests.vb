''' <summary>
''' xUnit tests that drive a Host through Send and check each reply string, the Returned code and
''' the collected Notes.
''' </summary>
Public Class SessionTests

    <Fact>
    Public Sub LicenceStartsTheSessionAndReportsInitDone()
        Using h As New Host(False)
            Assert.Equal("invalid", h.Send("basic.licence.demo.key"))
            Assert.Equal(-4, h.Returned)
            ' Returns "invalid" with -4, yet init.done must still be noted.
            Assert.Contains("init.done", h.Notes)
        End Using
    End Sub

    <Fact>
    Public Sub MalformedCommandsAreRefused()
        Using h As New Host(False)
            ' A one-part command sets Returned to -1, and a three-part one sets it to -3.
            h.Send("basic")
            Assert.Equal(-1, h.Returned)
            h.Send("basic.licence.demo")
            Assert.Equal(-3, h.Returned)
        End Using
    End Sub

End Class

''' <summary>
''' Hosts SphereControl in a shown window, as the example host does, and pumps its messages.
''' </summary>
Public Class Host
    Implements IDisposable

    Public ReadOnly Window As New Form() With {.Width = 1024, .Height = 700}
    Public ReadOnly Sphere As New jaltaVel.SphereControl() With {.Dock = DockStyle.Fill}
    Public ReadOnly Notes As New List(Of String)

    Public Sub New(Optional ByVal startSession As Boolean = True)
        AddHandler Sphere.SphereNotify, Sub(n) Notes.Add(n)
        Window.Controls.Add(Sphere)
        Window.Show()
        Pump(300)
        If startSession Then
            Send("basic.licence.demo.key")
            Pump(1500)
        End If
    End Sub

    Public Function Send(ByVal cmd As String, Optional ByRef answerId As Integer = 0) As String
        Dim answer As String = ""
        Returned = Sphere.SendCmd(cmd, answerId, answer)
        Return answer
    End Function

    Public Property Returned As Integer

    ''' <summary>A started session; the camera stand-in reads SCEYE_CAMERA_A3 when the licence command creates it.</summary>
    Public Shared Function Start(Optional ByVal a3 As Boolean = False) As Host
        Dim old As String = Environment.GetEnvironmentVariable("SCEYE_CAMERA_A3")
        Environment.SetEnvironmentVariable("SCEYE_CAMERA_A3", If(a3, "1", "0"))
        Try
            Return New Host()
        Finally
            Environment.SetEnvironmentVariable("SCEYE_CAMERA_A3", old)
        End Try
    End Function

    ''' <summary>What the stand-ins print while act runs.</summary>
    Public Shared Function Capture(ByVal act As Action) As String
        Dim w As New IO.StringWriter(), old As IO.TextWriter = Console.Out
        Console.SetOut(w)
        Try
            act()
        Finally
            Console.SetOut(old)
        End Try
        Return w.ToString()
    End Function

    Public Shared Sub Pump(ByVal ms As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Date.Now < until
    End Sub

    ''' <summary>Pumps until the condition holds or the time runs out.</summary>
    Public Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 10000) As Boolean
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        While Not condition()
            If Date.Now > until Then Return False
            Pump(50)
        End While
        Return True
    End Function

    ''' <summary>Reads a private field of an object, for the parts a person clicks.</summary>
    Public Shared Function Field(ByVal target As Object, ByVal name As String) As Object
        Dim t As Type = target.GetType()
        While t IsNot Nothing
            Dim f = t.GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
            If f IsNot Nothing Then Return f.GetValue(target)
            t = t.BaseType
        End While
        Throw New MissingFieldException(name)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
        Pump(100)
    End Sub
End Class

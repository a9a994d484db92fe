''' <summary>
''' The example host: a window with SphereControl docked. Each line read from standard input goes
''' to SendCmd on the UI thread; its return value, AnswerID and AnswerString are printed on one
''' line, and so is every SphereNotify notification. The end of input closes the window.
''' </summary>
Module App

    Private mForm As Form
    Private WithEvents mSphere As jaltaVel.SphereControl

    Sub Main()
        Application.EnableVisualStyles()
        mForm = New Form() With {.Text = "SphereControl host", .Width = 1024, .Height = 700}
        mSphere = New jaltaVel.SphereControl() With {.Dock = DockStyle.Fill}
        mForm.Controls.Add(mSphere)
        AddHandler mForm.Shown, AddressOf StartReading
        Application.Run(mForm)
    End Sub

    Private Sub StartReading(ByVal sender As Object, ByVal e As EventArgs)
        Dim reader As New Threading.Thread(AddressOf ReadInput) With {.IsBackground = True}
        reader.Start()
    End Sub

    Private Sub ReadInput()
        Dim line As String = Console.ReadLine()
        While line IsNot Nothing
            Dim cmd As String = line.Trim()
            If cmd.Length > 0 Then mForm.Invoke(Sub() SendLine(cmd))
            line = Console.ReadLine()
        End While
        mForm.Invoke(Sub() mForm.Close())
    End Sub

    Private Sub SendLine(ByVal cmd As String)
        Dim answerId As Integer = 0
        Dim answerString As String = ""
        Try
            Dim ret As Integer = mSphere.SendCmd(cmd, answerId, answerString)
            Console.WriteLine("answer: {0} {1} {2} {3}", cmd, ret, answerId, answerString)
        Catch ex As Exception
            Console.WriteLine("answer: {0} {1}: {2}", cmd, ex.GetType().Name, ex.Message)
        End Try
    End Sub

    Private Sub mSphere_SphereNotify(ByVal notification As String) Handles mSphere.SphereNotify
        Console.WriteLine("notify: " & notification)
    End Sub

End Module

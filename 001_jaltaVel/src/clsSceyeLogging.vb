''' <summary>
''' Sends diagnostic text to the Windows debug output through the kernel32 OutputDebugString call,
''' but only while the shared switch is on. WriteCenteredLog frames a message in dashes and passes
''' it to WriteLog, which adds the instance's prefix, "::" and a line break.
''' </summary>
Public Class clsSceyeLogging
    '#######################################################################################
    Public Declare Sub OutputDebugString Lib "kernel32.dll" Alias "OutputDebugString" (ByVal lpOutputString As String)
    ''' <summary>
    ''' Shared by every instance; while it is False, both writers return at once without output.
    ''' </summary>
    Private Shared m_debug_enabled As Boolean = False

    '#######################################################################################
    Private m_strLogPrefix As String

    '#######################################################################################
    Public Sub New(ByVal strLogPrefix As String)
        m_strLogPrefix = strLogPrefix
    End Sub

    '#######################################################################################
    Private Sub WriteCenteredLog(ByVal strLogMessage As String)
        If Not m_debug_enabled Then
            Exit Sub
        End If

        '----------------------------------------------------------------------------
        strLogMessage = " " & strLogMessage & " "

        '----------------------------------------------------------------------------
        Dim nLength As Integer = (strLogMessage.Length())
        ' Example: " Start " is 7 characters long, so PadLeft(40) adds 33 dashes and PadRight(73)
        ' adds 33 more, centring the text. At 40 characters or more, spaces included, no dashes
        ' are added.
        strLogMessage = strLogMessage.PadLeft(40, "-"c)
        strLogMessage = strLogMessage.PadRight(80 - nLength, "-"c)

        '----------------------------------------------------------------------------
        WriteLog(strLogMessage)
    End Sub

    '#######################################################################################
    Public Sub WriteLog(ByVal strLogMessage As String)

        If Not m_debug_enabled Then
            Exit Sub
        End If

        '----------------------------------------------------------------------------
        Try
            OutputDebugString(m_strLogPrefix + "::" + strLogMessage + vbNewLine)
        Catch ex As Exception
            ' what can we do ...
        End Try

    End Sub

End Class

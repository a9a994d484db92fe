' Stand-in for the camera's explorer program. Its file version (5.8) is what IsSceyePresent checks;
' `sceye-explorer.exe --register <path of sceye_menucam2.dll>` does the installer's registration.
Imports System.Reflection
Imports Microsoft.Win32

<Assembly: AssemblyVersion("5.8.0.0")>
<Assembly: AssemblyFileVersion("5.8.0.0")>

Module Explorer
    Sub Main(ByVal args As String())
        If args.Length = 2 AndAlso args(0) = "--register" Then
            ' Written as a Windows path; under Mono MONO_IOMAP=all resolves its backslashes.
            Dim strPath As String = IO.Path.GetFullPath(args(1)).Replace("/", "\")
            Using key As RegistryKey = Registry.ClassesRoot.CreateSubKey("TypeLib\{144BDA6D-5660-4E50-98F1-787CB755A57D}\1.0\0\win32")
                key.SetValue("", strPath)
            End Using
            Console.WriteLine("camera: registered " & strPath)
        End If
    End Sub
End Module

''' <summary>
''' Reads string values below HKEY_CURRENT_USER\&lt;subKey&gt;, where Global_Settings writes them.
''' </summary>
Public Class ClsRegistry

    Private mSubKey As String

    Public Sub New(ByVal strSubKey As String)
        mSubKey = strSubKey
    End Sub

    ''' <summary>
    ''' strSubKey names a key below the one given to New ("" for that key itself). The default comes
    ''' back when the key or the value is missing. bReserved (False at the only caller) is not used.
    ''' </summary>
    Public Function GetStrValue(ByVal strSubKey As String, ByVal strName As String, ByVal strDefault As String, ByVal bReserved As Boolean) As String
        Dim x As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(If(strSubKey = "", mSubKey, mSubKey & "\" & strSubKey))
        If x Is Nothing Then
            Return strDefault
        End If
        GetStrValue = CStr(x.GetValue(strName, strDefault))
        x.Close()
    End Function
End Class

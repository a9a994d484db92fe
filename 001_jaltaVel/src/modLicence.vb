''' <summary>
''' Checks an email address against a licence lock string. CheckFreeLicence takes the address's last
''' five and first five characters and drops dots, at signs and underscores. It then Base64-encodes
''' the result through ToBase64 and accepts the licence only when the first eight encoded characters
''' equal the lock string, ignoring case.
''' </summary>
Module modLicence

    '##################################################################################
    Public Function CheckFreeLicence(ByVal strEmailAddress As String, ByVal strLockString As String) As Boolean
        Dim bRV As Boolean
        bRV = False

        ' Because untrimmed length is at least the trimmed length, this check also keeps both
        ' Substring calls within bounds.
        If strEmailAddress.Trim.Length < 5 Then
            Return False
        End If

        'zerlegen und nach wunsch zusammensetzen
        Dim strSave1 As String
        Dim strSave2 As String
        Dim strLevel1 As String
        Dim strLevel2 As String
        strSave1 = strEmailAddress.Substring(strEmailAddress.Length - 5)
        strSave2 = strEmailAddress.Substring(0, 5)
        strLevel1 = strSave1 & strSave2

        strLevel1 = strLevel1.Replace(".", "")
        strLevel1 = strLevel1.Replace("@", "")
        strLevel1 = strLevel1.Replace("_", "")

        strLevel2 = ToBase64(strLevel1)
        ' Base64 produces four characters per three bytes, so a remainder of three bytes or fewer
        ' cannot reach eight characters and is rejected here.
        If strLevel2.Trim.Length < 8 Then
            Return False
        End If

        Dim strCompare As String
        strCompare = strLevel2.Substring(0, 8)
        If (strCompare.Equals(strLockString, StringComparison.InvariantCultureIgnoreCase)) Then
            bRV = True
        End If

        Return bRV
    End Function

    '##################################################################################
    Private Function ToBase64(ByVal sText As String) As String
        Dim ByteStream() As Byte
        Dim sEncodedString As String

        ByteStream = System.Text.Encoding.Default.GetBytes(sText)
        sEncodedString = System.Convert.ToBase64String(ByteStream)
        Return sEncodedString
    End Function


End Module

''' <summary>
''' Declares the appFinishDlg class; this declaration adds no members or behaviour.
''' </summary>
Public Class appFinishDlg

End Class

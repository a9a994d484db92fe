Namespace LandatorDBService
    ' Data type of GetLandatorList's reply; nothing here reads its members.
    Public Class clsLandatorListItem : End Class
End Namespace

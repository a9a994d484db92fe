Option Strict Off
Option Explicit On

Namespace SceyeDBService

    ''' <summary>
    ''' Proxy of the licence web service (SOAP 1.1), holding only the call the settings dialog makes.
    ''' The address is the environment variable SCEYE_DB_SERVICE_URL, by default the stand-in on
    ''' this machine (stubs/LicenceService). Timeout and Dispose are inherited.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://www.landator.biz/LandatorDBService")>  _
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New
            Me.Url = If(Environment.GetEnvironmentVariable("SCEYE_DB_SERVICE_URL"), "http://127.0.0.1:8731/Service.asmx")
        End Sub

        ''' <summary>
        ''' Returns the licence text (results slot 0); strErrorMsg is sent and comes back in slot 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.landator.biz/LandatorDBService/GetLicence", RequestNamespace:="http://www.landator.biz/LandatorDBService", ResponseNamespace:="http://www.landator.biz/LandatorDBService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLicence(ByVal rChallange As Integer, ByVal rQuestion As Integer, ByVal strSerial As String, ByRef strErrorMsg As String) As String
            Dim results() As Object = Me.Invoke("GetLicence", New Object() {rChallange, rQuestion, strSerial, strErrorMsg})
            strErrorMsg = CType(results(1),String)
            Return CType(results(0),String)
        End Function
    End Class

    ' Data types of the service's replies; nothing here reads their members.
    Public Class clsInvPart : End Class
    Public Class clsInvPartData : End Class
    Public Class clsCamForList : End Class
    Public Class clsBookItem : End Class
    Public Class clsDistributor : End Class
    Public Class clsSalesItem : End Class
    Public Class clsHistory : End Class
    Public Class clsSceyeDetails : End Class
    Public Class clsSceyePrices : End Class
    Public Class clsSceyeLabel : End Class
    Public Class clsLicence : End Class
End Namespace

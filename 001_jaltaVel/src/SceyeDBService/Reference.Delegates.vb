' Declares the handler signatures for completion events of asynchronous calls to a web service,
' one delegate per service operation. Each delegate takes an Object sender and an arguments object
' for its own operation. A method can be attached to an event typed by one of these delegates only
' if its parameters fit that signature. Some delegates take argument types from the
' LandatorDBService namespace and the rest take types declared in this namespace, so each handler
' must use the type its delegate names. Option Strict Off lets this file use late binding and
' implicit narrowing conversions, while Option Explicit On still requires every variable to be
' declared.
Option Strict Off
Option Explicit On
Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SceyeDBService
    
    ''' <summary>
    ''' Both parameters are passed ByVal, and the sender arrives typed as Object. A handler that
    ''' needs the raising object must cast it. Because Option Strict is off, a late-bound member
    ''' call on sender also compiles, but it fails only at run time if that member does not exist on
    ''' the actual object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetSceyeListCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.GetLandatorListCompletedEventArgs)
    
    ''' <summary>
    ''' The GeneratedCodeAttribute on each declaration records the producing tool's name and version
    ''' string. Analysis and coverage tools commonly use it to skip these types. It has no effect on
    ''' how a delegate is bound or invoked.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetSceyeSearchListCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.GetLandatorSearchListCompletedEventArgs)
    
    ''' <summary>
    ''' This delegate takes GetSceyeDataCompletedEventArgs from this namespace, unlike the list and
    ''' search delegates just above it. A handler whose second parameter is typed for a
    ''' LandatorDBService arguments class will therefore not bind here, because that class is
    ''' neither this type nor one of its base types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetSceyeDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetSceyeDataCompletedEventArgs)
    
    ''' <summary>
    ''' GetSceyeData and GetSceyeDataList name argument types from different namespaces. One handler
    ''' can serve both only if it declares its second parameter as a common base type such as
    ''' Object, which VB's relaxed delegate conversion accepts as a widening.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetSceyeDataListCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.GetLandatorDataListCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub InsertHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As InsertHistoryCompletedEventArgs)
    
    ''' <summary>
    ''' The delegates with a trailing 2 are separate types with their own argument classes. A
    ''' handler wired for GetSceyeSearchList or GetSceyeList does not also receive the completions
    ''' of their numbered counterparts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetSceyeSearchList2CompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.GetLandatorSearchList2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetSceyeList2CompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.GetLandatorList2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetSceyeDataListAllCaseCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.GetLandatorDataListAllCaseCompletedEventArgs)
    
    ''' <summary>
    ''' The details read and update operations each have their own local argument type. Code that
    ''' reads a details result in one handler and writes it back in another must handle the two
    ''' different arguments classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetSceyeDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetSceyeDetailsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub UpdateSceyeDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateSceyeDetailsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetSceyeDataIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetSceyeDataIdCompletedEventArgs)
    
    ''' <summary>
    ''' GetTimeLimit and GetTimeLimit2 take distinct argument types declared in this namespace.
    ''' Swapping one handler for the other fails when the handler is bound with Handles or
    ''' AddHandler, unless its second parameter is widened.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetTimeLimitCompletedEventHandler(ByVal sender As Object, ByVal e As GetTimeLimitCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetTimeLimit2CompletedEventHandler(ByVal sender As Object, ByVal e As GetTimeLimit2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SaveNoteCompletedEventHandler(ByVal sender As Object, ByVal e As SaveNoteCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub InsertNewDeviceCompletedEventHandler(ByVal sender As Object, ByVal e As InsertNewDeviceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub InsertPartBestandDataCompletedEventHandler(ByVal sender As Object, ByVal e As InsertPartBestandDataCompletedEventArgs)
    
    ''' <summary>
    ''' From here through HasCameraServiceCase, every delegate takes its arguments class from
    ''' LandatorDBService. Any renaming or removal of those classes in that namespace breaks these
    ''' declarations as well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsCameraInDBCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.IsCameraInDBCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub OpenServiceCaseCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.OpenServiceCaseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetServiceCaseDetailsSnCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.GetServiceCaseDetailsSnCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetServiceCaseDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.GetServiceCaseDetailsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub HasCameraServiceCaseCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.HasCameraServiceCaseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetSceyeReadyPriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetSceyeReadyPriceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub UpdateImageDataCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.UpdateImageDataCompletedEventArgs)
    
    ''' <summary>
    ''' SetPrimeLight0 and SetPrimeLight1, and SetLensVersion2 and SetLensVersion1 below, are four
    ''' independent delegate types. Their order of declaration in the namespace carries no meaning
    ''' to the compiler or at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SetPrimeLight0CompletedEventHandler(ByVal sender As Object, ByVal e As SetPrimeLight0CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SetPrimeLight1CompletedEventHandler(ByVal sender As Object, ByVal e As SetPrimeLight1CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SetLensVersion2CompletedEventHandler(ByVal sender As Object, ByVal e As SetLensVersion2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SetLensVersion1CompletedEventHandler(ByVal sender As Object, ByVal e As SetLensVersion1CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SetBookDateCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.SetBookDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetServiceCaseTextCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.GetServiceCaseTextCompletedEventArgs)
    
    ''' <summary>
    ''' GetTipTextV2 and GetTipText, further down, each take their own local arguments class. A
    ''' handler written for one will not bind to the other's event without widening its second
    ''' parameter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetTipTextV2CompletedEventHandler(ByVal sender As Object, ByVal e As GetTipTextV2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetServiceCaseEinDateCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.GetServiceCaseEinDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetServiceCaseLastStateCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.GetServiceCaseLastStateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub UpdatePartBestandCompletedEventHandler(ByVal sender As Object, ByVal e As UpdatePartBestandCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SaveHistNoteCompletedEventHandler(ByVal sender As Object, ByVal e As SaveHistNoteCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetTipTextCompletedEventHandler(ByVal sender As Object, ByVal e As GetTipTextCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetNewTipIDsV2CompletedEventHandler(ByVal sender As Object, ByVal e As GetNewTipIDsV2CompletedEventArgs)
    
    ''' <summary>
    ''' The login-validation handler receives its own arguments type from this namespace. It shares
    ''' no argument type with the service-case or camera delegates around it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub ValidateDistributorLoginCompletedEventHandler(ByVal sender As Object, ByVal e As ValidateDistributorLoginCompletedEventArgs)
    
    ''' <summary>
    ''' VB's relaxed delegate conversion also accepts a handler with no parameters for events typed
    ''' by these delegates. That suits calls whose outcome is ignored, but any handler that reads
    ''' the outcome must declare the arguments type its delegate names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SaveCustomerNoteCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCustomerNoteCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SetOrderCamListToNullCompletedEventHandler(ByVal sender As Object, ByVal e As SetOrderCamListToNullCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SetOrderCamListOrderFinishedDateCompletedEventHandler(ByVal sender As Object, ByVal e As SetOrderCamListOrderFinishedDateCompletedEventArgs)
    
    ''' <summary>
    ''' The service-text list, open-service list and image-save delegates return to
    ''' LandatorDBService argument types. The order-list delegates just above them use types from
    ''' this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetServiceTextListCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.GetServiceTextListCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetOpenServiceListCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.GetOpenServiceListCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SaveImageInDbCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.SaveImageInDbCompletedEventArgs)
    
    ''' <summary>
    ''' The three serial-number delegates here, including the A3 variant, each take a distinct
    ''' arguments class from this namespace. One shared handler needs an Object-typed second
    ''' parameter to receive all three.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetSNrSuggestionCompletedEventHandler(ByVal sender As Object, ByVal e As GetSNrSuggestionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetSNrSuggestionA3CompletedEventHandler(ByVal sender As Object, ByVal e As GetSNrSuggestionA3CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub TestNewSNrCompletedEventHandler(ByVal sender As Object, ByVal e As TestNewSNrCompletedEventArgs)
    
    ''' <summary>
    ''' Reading and writing a customer's order camera list use two separate delegate types. A caller
    ''' that chains the read completion into the write call must attach a separate handler to each
    ''' event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetOrderCamListFromCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderCamListFromCustomerCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SetOrderCamListToCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As SetOrderCamListToCustomerCompletedEventArgs)
    
    ''' <summary>
    ''' The last delegate again takes a LandatorDBService arguments class. It follows the same
    ''' binding rules as the other delegates from that namespace above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SetCamIstTypCompletedEventHandler(ByVal sender As Object, ByVal e As LandatorDBService.SetCamIstTypCompletedEventArgs)
    
End Namespace

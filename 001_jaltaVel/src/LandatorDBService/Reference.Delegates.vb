Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace LandatorDBService
    
    ''' <summary>
    ''' Completion callback signatures for the service proxy's event-based asynchronous calls. The
    ''' proxy raises the matching Completed event once a call to the operation of the same name
    ''' ends, with sender set to the proxy and e holding the outcome. A failed or cancelled call
    ''' still raises the event, so check Error and Cancelled on e before reading its result, because
    ''' reading the result after a failure throws. The event runs on the synchronization context
    ''' captured when the call started, so a call begun on the UI thread runs its handler there, and
    ''' that handler may update controls directly. These declarations are marked as generated, so
    ''' hand edits are overwritten when the web reference is updated from the service description.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetBundleActionListCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetBundleActionListCompletedEventArgs)
    
    ''' <summary>
    ''' The argument type is qualified with SceyeDBService. A handler declared in this namespace
    ''' must name e with that qualifier or an Imports line. This one pairs with GetBundleActionList
    ''' above, but the two events complete independently.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetBundlePricesCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetBundlePricesCompletedEventArgs)
    
    ''' <summary>
    ''' GetCamSumsCompletedEventArgs has no namespace qualifier, so Visual Basic looks it up from
    ''' LandatorDBService first. The qualified argument types around it are instead taken from
    ''' SceyeDBService.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCamSumsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCamSumsCompletedEventArgs)
    
    ''' <summary>
    ''' Like GetCamSums, the argument type is unqualified and found through the enclosing namespace.
    ''' sender is typed Object, so a handler must cast it to reach the object that raised the event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCamTypCompletedEventHandler(ByVal sender As Object, ByVal e As GetCamTypCompletedEventArgs)
    
    ''' <summary>
    ''' The argument class is qualified with SceyeDBService. Moving or renaming that class breaks
    ''' this declaration at compile time, not at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCustomerSalesListCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetCustomerSalesListCompletedEventArgs)
    
    ''' <summary>
    ''' GetDistributorList and GetDistributorPrices complete through separate delegates. A screen
    ''' that waits for both needs two handlers, and these declarations fix no order between the two
    ''' completions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetDistributorListCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetDistributorListCompletedEventArgs)
    
    ''' <summary>
    ''' Distributor prices arrive in their own argument type. A handler written for the distributor
    ''' list cannot be attached here unless its e parameter is changed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetDistributorPricesCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetDistributorPricesCompletedEventArgs)
    
    ''' <summary>
    ''' The argument type is unqualified, so it resolves from LandatorDBService first. Wire this
    ''' delegate by the operation name exactly as written here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetDistrubtorNameCompletedEventHandler(ByVal sender As Object, ByVal e As GetDistrubtorNameCompletedEventArgs)
    
    ''' <summary>
    ''' The licence count reaches only this handler. Code placed after the call that starts
    ''' GetExcatScanLicenceCount cannot read the count yet.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetExcatScanLicenceCountCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetExcatScanLicenceCountCompletedEventArgs)
    
    ''' <summary>
    ''' History results are typed by SceyeDBService's argument class, so the handler reads them
    ''' through that namespace's types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetHistoryListCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetHistoryListCompletedEventArgs)
    
    ''' <summary>
    ''' This is a separate operation from GetInventurPartDataDetailsList below, with its own event
    ''' and argument type. A handler for one never receives the other's result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetInventurPartDataDetailsList2CompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetInventurPartDataDetailsList2CompletedEventArgs)
    
    ''' <summary>
    ''' A handler whose e is declared with this exact type will not compile against the List2 event
    ''' above, because the two argument classes differ.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetInventurPartDataDetailsListCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetInventurPartDataDetailsListCompletedEventArgs)
    
    ''' <summary>
    ''' The part data list and both details lists complete separately. Finishing one never starts or
    ''' signals another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetInventurPartDataListCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetInventurPartDataListCompletedEventArgs)
    
    ''' <summary>
    ''' Part groups complete independently of the part data calls. Nothing in these declarations
    ''' orders this completion before or after them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetInventurPartGroupListCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetInventurPartGroupListCompletedEventArgs)
    
    ''' <summary>
    ''' Label texts arrive asynchronously. Code that fills controls with them belongs in this
    ''' handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetLabelTextsCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetLabelTextsCompletedEventArgs)
    
    ''' <summary>
    ''' The language list completes separately from the label text and language file calls, and each
    ''' needs its own handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetLanguageListCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetLanguageListCompletedEventArgs)
    
    ''' <summary>
    ''' GetLensVersion reports only through this delegate. SetLensVersion1 and SetLensVersion2 in
    ''' the SceyeDBService namespace are separate types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetLensVersionCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetLensVersionCompletedEventArgs)
    
    ''' <summary>
    ''' This is the completion for an asynchronous GetLicence call. The synchronous GetLicence on
    ''' SceyeDBService.Service returns the text and error message directly and raises no event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetLicenceCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetLicenceCompletedEventArgs)
    
    ''' <summary>
    ''' Licence details complete through their own delegate. A GetLicence handler is not called when
    ''' this call ends.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetLicenceDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetLicenceDetailsCompletedEventArgs)
    
    ''' <summary>
    ''' GetLicenceIntern is a third, separate licence completion with its own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetLicenceInternCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetLicenceInternCompletedEventArgs)
    
    ''' <summary>
    ''' GetLngFile and GetLngFileV2 are separate operations. Each completion arrives only through
    ''' its own delegate and argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetLngFileCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetLngFileCompletedEventArgs)
    
    ''' <summary>
    ''' Switching a caller from GetLngFile to GetLngFileV2 means changing the handler's e type as
    ''' well, because the argument classes differ.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetLngFileV2CompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetLngFileV2CompletedEventArgs)
    
    ''' <summary>
    ''' GetNewTipIDs completes here. GetNewTipIDsV2 is declared in the SceyeDBService namespace with
    ''' a different argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetNewTipIDsCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetNewTipIDsCompletedEventArgs)
    
    ''' <summary>
    ''' BuyProduct and CompleteBuy complete separately. If CompleteBuy depends on BuyProduct's
    ''' result, it has to be started from this handler, since that result exists only there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub BuyProductCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.BuyProductCompletedEventArgs)
    
    ''' <summary>
    ''' The customer change is reported only here. Nothing in this delegate tells other handlers
    ''' that the customer changed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub ChangeCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.ChangeCustomerCompletedEventArgs)
    
    ''' <summary>
    ''' CloseServiceCase and CloseServiceCaseAll below have separate delegates, so a handler for one
    ''' is not called for the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub CloseServiceCaseCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.CloseServiceCaseCompletedEventArgs)
    
    ''' <summary>
    ''' The argument type is unqualified and resolves from LandatorDBService, unlike
    ''' CloseServiceCase's qualified type just above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub ChangeServiceCaseTypeCompletedEventHandler(ByVal sender As Object, ByVal e As ChangeServiceCaseTypeCompletedEventArgs)
    
    ''' <summary>
    ''' Check4LngUpdate and Check4LngUpdateV2 further down are separate operations, each with its
    ''' own completion event and argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub Check4LngUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.Check4LngUpdateCompletedEventArgs)
    
    ''' <summary>
    ''' Check4Update is separate from Check4LngUpdate and Check4LngUpdateV2, and each completion
    ''' needs its own handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub Check4UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.Check4UpdateCompletedEventArgs)
    
    ''' <summary>
    ''' The argument type is unqualified. This completion is distinct from the single
    ''' CloseServiceCase delegate earlier in this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub CloseServiceCaseAllCompletedEventHandler(ByVal sender As Object, ByVal e As CloseServiceCaseAllCompletedEventArgs)
    
    ''' <summary>
    ''' CreateLicence and CreateLicencePdfplus each have their own completion event, and a handler
    ''' attached to one is not called for the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub CreateLicenceCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.CreateLicenceCompletedEventArgs)
    
    ''' <summary>
    ''' The PdfPlus variant carries its own argument class. A handler typed for CreateLicence will
    ''' not bind here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub CreateLicencePdfplusCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.CreateLicencePdfplusCompletedEventArgs)
    
    ''' <summary>
    ''' The argument type is unqualified and resolves from LandatorDBService first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub AddServiceCaseEventCompletedEventHandler(ByVal sender As Object, ByVal e As AddServiceCaseEventCompletedEventArgs)
    
    ''' <summary>
    ''' CompleteBuy's outcome is available only in this handler, once the call ends.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub CompleteBuyCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.CompleteBuyCompletedEventArgs)
    
    ''' <summary>
    ''' CreateNewDevice is distinct from InsertNewDevice in the SceyeDBService namespace, and each
    ''' has its own delegate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub CreateNewDeviceCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.CreateNewDeviceCompletedEventArgs)
    
    ''' <summary>
    ''' This is the V2 counterpart of Check4LngUpdate. Moving a caller to it requires a handler
    ''' declared with this argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub Check4LngUpdateV2CompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.Check4LngUpdateV2CompletedEventArgs)
    
    ''' <summary>
    ''' The argument type is unqualified and resolves from LandatorDBService first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GenerateTranCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateTranCompletedEventArgs)
    
    ''' <summary>
    ''' DeleteImageInDb has an unqualified argument type. SaveImageInDb in the SceyeDBService
    ''' namespace uses a LandatorDBService argument class instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub DeleteImageInDbCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteImageInDbCompletedEventArgs)
    
    ''' <summary>
    ''' GetBookList completes here. SetBookDate in the SceyeDBService namespace has its own separate
    ''' delegate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetBookListCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.GetBookListCompletedEventArgs)
    
    ''' <summary>
    ''' Deleting temporary image data completes separately from DeleteImageInDb above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub DeleteImageTempDataCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteImageTempDataCompletedEventArgs)
    
    ''' <summary>
    ''' InsertPartBestandData and UpdatePartBestand in the SceyeDBService namespace are separate
    ''' delegates from this delete completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub DeletePartBestandDataCompletedEventHandler(ByVal sender As Object, ByVal e As SceyeDBService.DeletePartBestandDataCompletedEventArgs)
    
End Namespace

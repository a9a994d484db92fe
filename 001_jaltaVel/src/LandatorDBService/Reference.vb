' Defines the data types and call results of a client for an XML web service. XmlSerializer fills
' the five cls classes from XML elements in the service's namespace, and writes them back out;
' each public property maps to an element of the same name. Each CompletedEventArgs class holds
' the outcome of one asynchronous call. Its Friend constructor receives the result values packed
' by position into an Object array, plus any exception, a cancelled flag and the caller's user
' state. Every getter first checks for an error or cancellation and only then casts its slot out
' of the array, so the slot order is the contract between the code that builds the array and the
' code that reads it.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace LandatorDBService

    ''' <summary>
    ''' One item of the arrays exposed as data_list and data_list_id by the two data-list results at
    ''' the end of this namespace. XmlSerializer creates it through the implicit parameterless
    ''' constructor and then sets each public property from the element of the same name, so
    ''' renaming a property changes which XML element it reads and writes.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18058"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.landator.biz/LandatorDBService")>  _
    Public Class clsDataItemId

        ''' <summary>
        ''' When the index element is missing from the XML, the field keeps its default of 0, so a
        ''' received 0 cannot be told apart from an absent value.
        ''' </summary>
        Private indexField As Integer

        Private shortNoteField As String

        ''' <summary>
        ''' The scan date is kept as a String, unlike case_date in clsServiceCaseDetails, so no date
        ''' parsing or time-zone handling happens here; whatever text the XML holds is passed on
        ''' unchanged to the code that reads it.
        ''' </summary>
        Private scan_dateField As String

        Private idField As Integer

        Public Property index() As Integer
            Get
                Return Me.indexField
            End Get
            Set
                ' The value is stored without checks, so negative or repeated index values are
                ' kept exactly as received.
                Me.indexField = value
            End Set
        End Property

        ''' <summary>
        ''' The setter stores whatever it gets, including Nothing; by default XmlSerializer writes
        ''' no element for a Nothing string, and an absent element reads back as Nothing rather than
        ''' an empty string.
        ''' </summary>
        Public Property shortNote() As String
            Get
                Return Me.shortNoteField
            End Get
            Set
                Me.shortNoteField = value
            End Set
        End Property

        Public Property scan_date() As String
            Get
                Return Me.scan_dateField
            End Get
            Set
                Me.scan_dateField = value
            End Set
        End Property

        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Element type of the landator_list arrays in the two search-list results further down. This
    ''' is a different type from the clsLandatorListItem arrays that the plain list results carry
    ''' under the same property name, so the two kinds of list cannot be mixed.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18058"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.landator.biz/LandatorDBService")>  _
    Public Class clsLandatorSearch

        ''' <summary>
        ''' Because sn is an Integer, XML text in this element that is not a valid integer makes
        ''' XmlSerializer fail for the whole response, not only for this field.
        ''' </summary>
        Private snField As Integer

        ''' <summary>
        ''' c_id is held as a String, so its value passes through without numeric parsing and keeps,
        ''' for example, leading zeros or non-digit characters.
        ''' </summary>
        Private c_idField As String

        Private nameField As String

        Public Property sn() As Integer
            Get
                Return Me.snField
            End Get
            Set
                Me.snField = value
            End Set
        End Property

        Public Property c_id() As String
            Get
                Return Me.c_idField
            End Get
            Set
                Me.c_idField = value
            End Set
        End Property

        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One detail entry of a service case and the element type of detail_list in both
    ''' GetServiceCaseDetails results. It shares id, typ and note with clsServiceCase but has a
    ''' Date-typed case_date in place of the sn and service_case_id values held there.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18058"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.landator.biz/LandatorDBService")>  _
    Public Class clsServiceCaseDetails

        Private idField As Integer

        Private typField As String

        Private noteField As String

        ''' <summary>
        ''' As a Date, this value is written and read by XmlSerializer in the XML dateTime form. A
        ''' missing element leaves it at the default Date value, midnight on 1 January of year 1.
        ''' </summary>
        Private case_dateField As Date

        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' typ is a String in both service case classes, while the typ returned by
        ''' ChangeServiceCaseType below is an Integer, so code that moves a value between them has
        ''' to convert it explicitly.
        ''' </summary>
        Public Property typ() As String
            Get
                Return Me.typField
            End Get
            Set
                Me.typField = value
            End Set
        End Property

        Public Property note() As String
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
            End Set
        End Property

        Public Property case_date() As Date
            Get
                Return Me.case_dateField
            End Get
            Set
                Me.case_dateField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Element type of hist_list in GetOpenServiceListCompletedEventArgs. It carries id and
    ''' service_case_id as two separate Integers, and nothing in this class relates one to the
    ''' other.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18058"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.landator.biz/LandatorDBService")>  _
    Public Class clsServiceCase

        Private idField As Integer

        ''' <summary>
        ''' Typed as Integer, as sn is in clsLandatorSearch, so values from the two classes can be
        ''' compared directly without conversion.
        ''' </summary>
        Private snField As Integer

        Private typField As String

        Private noteField As String

        ''' <summary>
        ''' Like id, this defaults to 0 when the element is absent, so 0 gives no sign of whether
        ''' the server sent a value.
        ''' </summary>
        Private service_case_idField As Integer

        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        Public Property sn() As Integer
            Get
                Return Me.snField
            End Get
            Set
                Me.snField = value
            End Set
        End Property

        Public Property typ() As String
            Get
                Return Me.typField
            End Get
            Set
                Me.typField = value
            End Set
        End Property

        Public Property note() As String
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
            End Set
        End Property

        Public Property service_case_id() As Integer
            Get
                Return Me.service_case_idField
            End Get
            Set
                Me.service_case_idField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A text paired with an Integer type code; it is the element type of service_text_list in
    ''' GetServiceTextListCompletedEventArgs.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18058"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.landator.biz/LandatorDBService")>  _
    Public Class clsServiceText

        Private typeField As Integer

        Private textField As String

        ''' <summary>
        ''' The pairing of a type with its text lives only in this object, so sorting or filtering
        ''' has to move whole objects, never the two values on their own.
        ''' </summary>
        Public Property type() As Integer
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property

        Public Property text() As String
            Get
                Return Me.textField
            End Get
            Set
                Me.textField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result of the asynchronous GetLandatorList call, handed to the completion handler. All
    ''' values sit by position in one Object array: slot 0 is the success flag and slot 1 is the
    ''' list. Whoever builds the array must use the same order as the getters. A swap only shows up
    ''' as an InvalidCastException when a property is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLandatorListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The getters read fixed positions and nothing checks the array's length, so an array that
        ''' is too short fails with IndexOutOfRangeException when a property is read, not when the
        ''' args are constructed.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend limits construction to this assembly. The base constructor stores the exception,
        ''' the cancelled flag and the user state that RaiseExceptionIfNecessary checks later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Me is required because the parameter has the same name as the field; a bare results
            ' = results would assign the parameter to itself and leave the field Nothing.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                ' Runs before the slot is read. If the call failed it throws a
                ' TargetInvocationException that wraps the error, and if the call was cancelled it
                ' throws an InvalidOperationException, so no getter returns data from a failed or
                ' cancelled call.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off, CType from Object uses the Visual Basic runtime
                ' conversion. A Nothing slot therefore yields False instead of an exception, so a
                ' False Result alone does not prove that the slot was filled.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property landator_list() As clsLandatorListItem()
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to an array type does not convert the elements. The slot must already hold
                ' a clsLandatorListItem array or Nothing, and Nothing comes back as Nothing, so
                ' callers should check for it before iterating.
                Return CType(Me.results(1),clsLandatorListItem())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same two-slot layout as GetLandatorListCompletedEventArgs: slot 0 is the flag and slot 1 the
    ''' list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLandatorList2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Each getter re-runs the error check on every read. The outcome is the same each time,
        ''' because the error and cancelled state cannot change after construction, so Result and
        ''' landator_list can be read in either order.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property landator_list() As clsLandatorListItem()
            Get
                Me.RaiseExceptionIfNecessary
                ' The two list results are separate classes whose only shared base is
                ' AsyncCompletedEventArgs. Code that handles both must read each type's
                ' landator_list separately, even though the arrays have the same element type.
                Return CType(Me.results(1),clsLandatorListItem())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Three-slot result: slot 0 holds the flag, and slots 1 and 2 hold the retail and dealer
    ''' values as Strings. Swapping slots 1 and 2 when building the array raises no error at all,
    ''' because both are Strings; the two values would simply come out under each other's names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCamSumsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property retail() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Both values arrive as text, so any arithmetic on them needs parsing by the
                ' caller. CType here only hands back the stored String or Nothing.
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property dealer() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2 is read only here. An array built with just two slots lets Result and
                ' retail read normally and then throws IndexOutOfRangeException on this getter.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-slot result: the flag, and tran as a String in slot 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GenerateTranCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property tran() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot comes back as Nothing, not as an empty string, so String methods
                ' called on the value need a check first.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Flag-only result. A one-element array is enough because only slot 0 is ever read, and Result
    ''' is the only value a handler can get.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetBookDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result of GetServiceTextList: the flag, plus an array of clsServiceText in slot 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetServiceTextListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property service_text_list() As clsServiceText()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),clsServiceText())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result of GetOpenServiceList: the flag and, under the name hist_list, an array of
    ''' clsServiceCase in slot 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOpenServiceListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property hist_list() As clsServiceCase()
            Get
                Me.RaiseExceptionIfNecessary
                ' Only this cast fixes the element type. A slot that holds an array of any other
                ' element type throws InvalidCastException here, after the error check has already
                ' passed.
                Return CType(Me.results(1),clsServiceCase())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result of GetServiceCaseDetails: the flag and a clsServiceCaseDetails array exposed as
    ''' detail_list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetServiceCaseDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property detail_list() As clsServiceCaseDetails()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),clsServiceCaseDetails())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same layout and element type as the previous class, but a distinct type, so a handler
    ''' written for one of these args types cannot receive the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetServiceCaseDetailsSnCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property detail_list() As clsServiceCaseDetails()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),clsServiceCaseDetails())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Flag-only result; only slot 0 is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateImageDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Flag-only result, with the same single-slot layout as UpdateImageDataCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteImageTempDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Flag-only result; any extra slots in the array are ignored because no getter reads them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddServiceCaseEventCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Only slot 0 is read, so everything a handler learns from this call is one Boolean. As with
    ''' every Result here, a Nothing slot also reads as False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IsCameraInDBCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Three-slot result with IstTyp in slot 1 and SollTyp in slot 2, both Strings. As with the
    ''' retail and dealer pair, a swap of these two slots goes unnoticed because the types match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCamTypCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property IstTyp() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property SollTyp() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Flag-only result; no type value comes back through these args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetCamIstTypCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Three-slot result: the flag, then two Integers. Because Option Strict is off, CType from
    ''' Object follows the Visual Basic runtime rules, so a boxed numeric String in slot 1 or 2 is
    ''' converted instead of rejected, and a Nothing slot yields 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HasCameraServiceCaseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property service_case_id() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' 0 is also what a Nothing slot yields, so a 0 here does not by itself show that a
                ' case id was sent.
                Return CType(Me.results(1),Integer)
            End Get
        End Property

        Public ReadOnly Property service_case_type() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' service_case_type is an Integer, while the service case classes carry typ as a
                ' String, so comparing the two needs an explicit conversion.
                Return CType(Me.results(2),Integer)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-slot result: the flag and a Date in slot 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetServiceCaseEinDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property ein_date() As Date
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot gives the default Date, midnight on 1 January of year 1, rather
                ' than an error. A String slot is parsed with the current culture, so the same
                ' text can yield different dates on machines with different regional settings.
                Return CType(Me.results(1),Date)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-slot result: the flag and a single String, text, in slot 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetServiceCaseTextCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property text() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-slot result: the flag and state as an Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetServiceCaseLastStateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property state() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' The state is returned as a raw Integer, with no mapping to names here. A Nothing
                ' slot reads as 0.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-slot result: the flag and an Integer typ in slot 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ChangeServiceCaseTypeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property typ() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-slot result: the flag and an Integer service_case_id, the same kind of value that
    ''' clsServiceCase carries in its own service_case_id.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OpenServiceCaseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property service_case_id() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Two-slot result: the flag and d_name as a String in slot 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDistrubtorNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property d_name() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Flag-only result; only slot 0 is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CloseServiceCaseAllCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result of GetLandatorSearchList. Slot 1 holds clsLandatorSearch entries, exposed as
    ''' landator_list, the same name the list calls use for a different element type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLandatorSearchListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property landator_list() As clsLandatorSearch()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),clsLandatorSearch())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same layout and element type as GetLandatorSearchListCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLandatorSearchList2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Result and landator_list each re-run the error check, so neither read depends on the
        ''' other having happened first.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property landator_list() As clsLandatorSearch()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),clsLandatorSearch())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Flag-only result; only slot 0 is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveImageInDbCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Flag-only result, with the same single-slot layout as SaveImageInDbCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteImageInDbCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result of GetLandatorDataList. Slot 0 is the flag and slot 1 an array of clsDataItemId.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLandatorDataListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property data_list() As clsDataItemId()
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing here sorts the array by id or by index; items come back in whatever
                ' order the builder put them in slot 1.
                Return CType(Me.results(1),clsDataItemId())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result of GetLandatorDataListAllCase. Same element type as
    ''' GetLandatorDataListCompletedEventArgs, but exposed as data_list_id.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLandatorDataListAllCaseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        ''' <summary>
        ''' Only the property name differs from data_list; the slot and the cast are the same. Code
        ''' that reads both results can therefore share one routine that takes a clsDataItemId
        ''' array.
        ''' </summary>
        Public ReadOnly Property data_list_id() As clsDataItemId()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),clsDataItemId())
            End Get
        End Property
    End Class
End Namespace

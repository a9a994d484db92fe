Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  En class är resurser för att leta efter lokaliserade strängar etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returnerar den cachelagrade ResourceManager-instans som används av den här klassen.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ContrastTrackbar.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Skriver över CurrentUICulture-egenskapen för den aktuella tråden för alla
        '''  resurssökningar som använder den här starkt typade resursklassen.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Letar upp en lokaliserad resurs av typen System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property slider06() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("slider06", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Letar upp en lokaliserad resurs av typen System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property slider12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("slider12", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Letar upp en lokaliserad resurs av typen System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property slider12_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("slider12_disabled", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Letar upp en lokaliserad resurs av typen System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property wbh_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wbh_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Letar upp en lokaliserad resurs av typen System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property wbl_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wbl_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

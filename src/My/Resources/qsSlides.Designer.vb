Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class qsSlides
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("FenneRix.qsSlides", GetType(qsSlides).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_10() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_10", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_11() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_11", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_12() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_12", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_13() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_13", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_14() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_14", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_15() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_15", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_16() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_16", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_3() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_3", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_4() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_4", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_5() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_5", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_6() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_6", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_7() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_7", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_8() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_8", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend Shared ReadOnly Property QS_Slide_Templates_9() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Slide_Templates_9", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
    End Class
End Namespace

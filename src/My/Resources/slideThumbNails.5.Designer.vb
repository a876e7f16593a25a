Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    Partial Friend Class slideThumbNails
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie511() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie511", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie512() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie512", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie513() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie513", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie514() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie514", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie515() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie515", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie516() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie516", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie517() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie517", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie518() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie518", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie519() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie519", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie52() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie52", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie520() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie520", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie521() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie521", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie522() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie522", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie523() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie523", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie524() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie524", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie525() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie525", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie526() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie526", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie527() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie527", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie528() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie528", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie529() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie529", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie53() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie53", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie530() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie530", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie531() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie531", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie532() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie532", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie533() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie533", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie534() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie534", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie535() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie535", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie536() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie536", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie537() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie537", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie538() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie538", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie539() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie539", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie54() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie54", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie540() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie540", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie541() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie541", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie542() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie542", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie543() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie543", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie544() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie544", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie545() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie545", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie546() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie546", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie547() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie547", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie548() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie548", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie549() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie549", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie55() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie55", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie550() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie550", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie551() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie551", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie552() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie552", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie553() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie553", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie554() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie554", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie555() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie555", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie556() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie556", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie557() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie557", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie558() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie558", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie559() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie559", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie56() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie56", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie560() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie560", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie561() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie561", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie562() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie562", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie563() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie563", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie564() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie564", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie565() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie565", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie566() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie566", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie567() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie567", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie568() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie568", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie569() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie569", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie57() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie57", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie570() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie570", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie571() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie571", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie572() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie572", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie573() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie573", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie574() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie574", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie575() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie575", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie576() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie576", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie577() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie577", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie578() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie578", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie579() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie579", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie58() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie58", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie580() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie580", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie581() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie581", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie582() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie582", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie583() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie583", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie584() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie584", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie585() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie585", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie586() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie586", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie587() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie587", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie588() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie588", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie589() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie589", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie59() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie59", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie590() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie590", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie591() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie591", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie592() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie592", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie593() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie593", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie594() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie594", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie595() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie595", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie596() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie596", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie597() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie597", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie598() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie598", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie599() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie599", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie60() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie60", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie600() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie600", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie601() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie601", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie602() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie602", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie603() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie603", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie604() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie604", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie605() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie605", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie606() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie606", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie607() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie607", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie608() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie608", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie609() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie609", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie61() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie61", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie610() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie610", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie611() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie611", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie612() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie612", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie613() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie613", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie614() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie614", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Folie615() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie615", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace

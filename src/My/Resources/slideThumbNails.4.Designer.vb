Option Strict On
Option Explicit On


Namespace My.Resources
    
    Partial Friend Class slideThumbNails
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie407() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie407", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie408() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie408", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie409() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie409", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie41() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie41", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie410() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie410", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie411() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie411", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie412() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie412", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie413() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie413", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie414() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie414", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie415() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie415", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie416() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie416", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie417() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie417", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie418() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie418", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie419() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie419", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie42() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie42", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie420() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie420", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie421() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie421", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie422() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie422", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie423() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie423", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie424() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie424", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie425() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie425", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie426() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie426", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie427() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie427", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie428() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie428", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie429() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie429", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie43() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie43", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie430() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie430", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie431() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie431", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie432() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie432", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie433() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie433", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie434() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie434", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie435() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie435", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie436() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie436", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie437() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie437", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie438() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie438", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie439() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie439", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie44() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie44", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie440() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie440", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie441() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie441", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie442() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie442", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie443() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie443", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie444() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie444", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie445() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie445", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie446() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie446", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie447() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie447", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie448() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie448", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie449() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie449", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie45() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie45", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie450() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie450", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie451() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie451", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie452() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie452", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie453() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie453", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie454() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie454", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie455() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie455", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie456() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie456", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie457() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie457", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie458() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie458", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie459() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie459", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie46() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie46", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie460() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie460", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie461() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie461", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie462() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie462", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie463() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie463", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie464() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie464", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie465() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie465", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie466() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie466", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie467() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie467", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie468() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie468", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie469() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie469", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie47() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie47", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie470() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie470", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie471() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie471", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie472() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie472", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie473() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie473", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie474() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie474", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie475() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie475", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie476() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie476", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie477() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie477", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie478() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie478", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie479() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie479", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie480() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie480", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie481() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie481", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie482() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie482", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie483() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie483", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie484() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie484", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie485() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie485", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie486() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie486", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie487() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie487", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie488() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie488", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie489() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie489", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie49() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie49", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie490() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie490", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie491() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie491", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie492() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie492", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie493() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie493", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie494() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie494", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie495() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie495", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie496() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie496", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie497() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie497", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie498() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie498", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie499() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie499", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie50() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie50", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie500() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie500", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie501() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie501", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie502() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie502", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie503() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie503", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie504() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie504", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie505() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie505", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie506() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie506", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie507() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie507", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie508() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie508", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie509() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie509", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie51() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie51", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie510() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie510", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace

Namespace My.Resources

    Partial Friend Class slideThumbNails

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie199() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie199", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie20", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie200() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie200", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie201() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie201", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie202() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie202", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie203() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie203", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie204() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie204", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie205() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie205", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie206() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie206", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie207() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie207", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie208() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie208", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie209() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie209", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie21", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie210() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie210", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie211() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie211", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie212() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie212", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie213() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie213", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie214() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie214", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie215() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie215", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie216() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie216", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie217() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie217", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie218() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie218", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie219() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie219", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie22", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie220() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie220", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie221() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie221", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie222() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie222", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie223() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie223", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie224() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie224", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie225() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie225", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie226() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie226", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie227() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie227", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie228() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie228", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie229() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie229", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie23", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie230() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie230", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie231() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie231", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie232() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie232", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie233() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie233", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie234() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie234", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie235() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie235", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie236() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie236", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie237() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie237", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie238() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie238", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie239() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie239", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie240() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie240", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie241() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie241", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie242() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie242", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie243() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie243", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie244() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie244", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie245() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie245", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie246() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie246", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie247() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie247", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie248() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie248", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie249() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie249", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie25", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie250() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie250", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie251() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie251", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie252() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie252", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie253() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie253", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie254() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie254", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie255() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie255", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie256() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie256", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie257() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie257", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie258() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie258", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie259() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie259", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie26", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie260() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie260", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie261() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie261", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie262() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie262", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie263() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie263", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie264() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie264", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie265() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie265", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie266() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie266", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie267() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie267", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie268() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie268", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie269() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie269", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie27() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie27", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie270() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie270", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie271() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie271", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie272() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie272", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie273() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie273", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie274() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie274", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie275() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie275", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie276() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie276", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie277() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie277", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie278() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie278", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie279() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie279", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie28() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie28", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie280() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie280", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie281() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie281", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie282() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie282", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie283() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie283", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie284() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie284", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie285() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie285", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie286() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie286", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie287() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie287", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie288() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie288", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie289() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie289", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie29() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie29", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie290() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie290", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie291() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie291", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie292() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie292", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie293() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie293", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie294() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie294", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie295() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie295", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie296() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie296", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie297() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie297", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie298() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie298", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie299() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie299", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie30", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie300() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie300", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie301() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie301", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace

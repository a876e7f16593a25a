Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Friend Class slideThumbNails

        Friend Shared ReadOnly Property Folie720() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie720", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie721() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie721", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie722() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie722", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie723() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie723", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie724() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie724", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie725() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie725", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie726() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie726", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie727() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie727", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie728() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie728", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie729() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie729", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie73() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie73", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie730() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie730", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie731() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie731", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie732() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie732", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie733() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie733", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie734() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie734", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie735() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie735", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie736() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie736", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie737() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie737", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie738() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie738", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie739() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie739", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie74() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie74", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie740() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie740", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie741() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie741", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie742() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie742", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie743() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie743", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie744() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie744", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie745() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie745", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie746() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie746", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie747() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie747", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie748() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie748", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie749() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie749", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie75() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie75", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie750() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie750", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie751() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie751", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie752() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie752", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie753() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie753", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie754() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie754", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie755() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie755", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie756() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie756", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie757() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie757", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie758() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie758", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie759() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie759", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie76() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie76", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie760() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie760", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie761() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie761", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie762() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie762", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie763() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie763", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie764() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie764", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie765() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie765", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie766() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie766", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie767() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie767", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie768() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie768", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie769() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie769", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie77() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie77", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie770() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie770", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie771() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie771", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie772() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie772", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie773() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie773", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie774() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie774", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie775() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie775", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie776() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie776", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie777() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie777", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie778() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie778", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie779() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie779", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie78() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie78", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie780() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie780", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie781() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie781", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie782() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie782", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie783() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie783", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie784() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie784", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie785() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie785", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie786() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie786", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie787() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie787", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie788() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie788", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie789() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie789", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie79() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie79", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie790() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie790", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie791() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie791", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie792() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie792", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie793() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie793", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie794() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie794", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie795() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie795", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie796() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie796", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie797() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie797", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie798() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie798", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie799() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie799", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie80() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie80", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie800() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie800", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie801() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie801", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie802() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie802", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie803() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie803", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie804() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie804", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie805() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie805", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie806() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie806", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie807() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie807", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie808() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie808", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie809() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie809", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie81() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie81", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie810() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie810", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie811() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie811", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie812() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie812", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie813() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie813", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie814() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie814", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie815() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie815", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie816() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie816", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie817() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie817", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie818() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie818", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie819() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie819", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie82() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie82", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie820() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie820", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie821() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie821", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie822() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie822", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie823() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie823", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Folie824() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie824", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

    End Class
End Namespace

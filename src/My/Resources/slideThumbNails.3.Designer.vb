Namespace My.Resources

    Partial Friend Class slideThumbNails

        Friend Shared ReadOnly Property Folie302() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie302", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie303() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie303", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie304() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie304", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie305() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie305", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie306() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie306", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie307() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie307", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie308() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie308", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie309() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie309", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie31() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie31", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie310() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie310", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie311() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie311", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie312() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie312", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie313() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie313", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie314() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie314", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie315() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie315", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie316() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie316", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie317() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie317", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie318() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie318", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie319() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie319", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie32", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie320() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie320", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie321() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie321", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie322() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie322", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie323() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie323", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie324() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie324", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie325() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie325", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie326() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie326", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie327() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie327", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie328() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie328", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie329() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie329", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie33() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie33", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie330() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie330", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie331() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie331", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie332() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie332", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie333() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie333", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie334() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie334", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie335() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie335", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie336() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie336", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie337() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie337", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie338() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie338", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie339() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie339", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie34() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie34", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie340() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie340", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie341() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie341", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie342() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie342", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie343() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie343", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie344() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie344", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie345() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie345", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie346() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie346", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie347() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie347", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie348() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie348", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie349() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie349", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie35() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie35", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie350() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie350", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie351() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie351", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie352() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie352", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie353() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie353", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie354() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie354", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie355() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie355", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie356() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie356", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie357() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie357", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie358() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie358", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie359() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie359", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie36() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie36", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie360() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie360", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie361() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie361", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie362() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie362", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie363() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie363", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie364() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie364", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie365() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie365", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie366() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie366", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie367() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie367", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie368() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie368", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie369() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie369", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie37() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie37", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie370() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie370", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie371() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie371", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie372() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie372", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie373() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie373", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie374() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie374", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie375() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie375", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie376() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie376", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie377() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie377", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie378() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie378", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie379() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie379", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie38() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie38", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie380() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie380", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie381() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie381", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie382() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie382", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie383() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie383", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie384() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie384", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie385() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie385", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie386() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie386", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie387() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie387", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie388() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie388", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie389() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie389", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie39() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie39", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie390() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie390", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie391() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie391", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie392() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie392", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie393() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie393", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie394() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie394", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie395() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie395", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie396() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie396", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie397() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie397", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie398() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie398", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie399() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie399", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie4", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie40() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie40", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie400() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie400", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie401() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie401", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie402() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie402", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie403() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie403", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie404() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie404", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie405() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie405", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property


        Friend Shared ReadOnly Property Folie406() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenneRix.My.Resources.slideThumbNails.ResourceManager.GetObject("Folie406", Global.FenneRix.My.Resources.slideThumbNails.resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Friend Class slideThumbNails
        
        Friend Shared ReadOnly Property Folie616() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie616", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie617() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie617", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie618() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie618", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie619() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie619", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie62() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie62", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie620() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie620", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie621() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie621", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie622() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie622", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie623() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie623", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie624() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie624", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie625() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie625", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie626() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie626", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie627() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie627", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie628() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie628", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie629() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie629", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie63() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie63", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie630() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie630", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie631() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie631", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie632() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie632", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie633() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie633", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie634() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie634", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie635() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie635", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie636() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie636", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie637() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie637", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie638() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie638", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie639() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie639", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie640() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie640", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie641() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie641", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie642() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie642", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie643() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie643", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie644() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie644", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie645() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie645", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie646() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie646", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie647() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie647", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie648() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie648", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie649() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie649", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie65() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie65", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie650() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie650", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie651() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie651", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie652() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie652", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie653() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie653", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie654() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie654", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie655() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie655", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie656() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie656", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie657() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie657", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie658() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie658", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie659() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie659", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie66() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie66", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie660() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie660", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie661() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie661", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie662() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie662", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie663() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie663", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie664() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie664", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie665() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie665", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie666() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie666", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie667() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie667", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie668() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie668", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie669() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie669", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie67() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie67", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie670() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie670", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie671() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie671", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie672() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie672", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie673() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie673", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie674() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie674", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie675() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie675", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie676() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie676", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie677() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie677", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie678() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie678", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie679() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie679", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie68() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie68", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie680() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie680", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie681() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie681", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie682() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie682", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie683() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie683", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie684() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie684", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie685() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie685", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie686() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie686", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie687() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie687", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie688() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie688", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie689() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie689", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie69() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie69", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie690() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie690", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie691() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie691", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie692() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie692", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie693() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie693", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie694() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie694", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie695() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie695", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie696() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie696", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie697() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie697", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie698() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie698", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie699() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie699", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie70() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie70", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie700() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie700", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie701() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie701", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie702() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie702", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie703() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie703", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie704() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie704", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie705() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie705", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie706() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie706", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie707() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie707", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie708() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie708", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie709() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie709", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie71() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie71", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie710() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie710", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie711() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie711", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie712() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie712", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie713() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie713", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie714() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie714", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie715() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie715", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie716() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie716", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie717() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie717", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie718() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie718", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie719() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie719", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Folie72() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie72", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
    End Class
End Namespace

Option Strict On
Option Explicit On


Namespace My.Resources
    
    Partial Friend Class slideThumbNails
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie825() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie825", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie826() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie826", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie827() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie827", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie828() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie828", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie829() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie829", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie83() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie83", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie830() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie830", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie831() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie831", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie832() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie832", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie833() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie833", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie834() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie834", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie835() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie835", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie836() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie836", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie837() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie837", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie838() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie838", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie839() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie839", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie84() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie84", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie840() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie840", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie841() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie841", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie842() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie842", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie843() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie843", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie844() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie844", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie845() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie845", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie846() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie846", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie847() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie847", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie848() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie848", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie849() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie849", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie85() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie85", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie850() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie850", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie851() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie851", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie852() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie852", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie853() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie853", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie854() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie854", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie855() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie855", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie856() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie856", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie857() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie857", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie858() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie858", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie859() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie859", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie86() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie86", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie860() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie860", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie861() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie861", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie862() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie862", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie863() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie863", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie864() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie864", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie865() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie865", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie866() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie866", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie867() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie867", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie868() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie868", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie869() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie869", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie87() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie87", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie870() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie870", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie871() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie871", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie872() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie872", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie873() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie873", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie874() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie874", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie875() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie875", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie876() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie876", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie877() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie877", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie878() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie878", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie879() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie879", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie88() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie88", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie880() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie880", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie881() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie881", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie882() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie882", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie883() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie883", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie884() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie884", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie885() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie885", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie886() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie886", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie887() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie887", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie888() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie888", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie889() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie889", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie89() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie89", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie890() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie890", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie891() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie891", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie892() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie892", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie893() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie893", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie894() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie894", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie895() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie895", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie896() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie896", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie897() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie897", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie898() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie898", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie899() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie899", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie90() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie90", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie900() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie900", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie901() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie901", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie902() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie902", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie903() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie903", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie904() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie904", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie905() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie905", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie906() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie906", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie907() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie907", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie908() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie908", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie909() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie909", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie91() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie91", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie910() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie910", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie911() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie911", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie92() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie92", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie93() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie93", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie94() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie94", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie95() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie95", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie96() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie96", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie97() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie97", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie98() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie98", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend Shared ReadOnly Property Folie99() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folie99", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace

' Stand-in for Microsoft Office's shared object library (Microsoft.Office.Core): the enums, ribbon
' interfaces and custom XML parts that the add-in names. Not Office; just enough for the add-in to run.
Namespace Microsoft.Office.Core

    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
        msoCTrue = 1
        msoTriStateToggle = -3
        msoTriStateMixed = -2
    End Enum

    Public Enum MsoShapeType
        msoShapeTypeMixed = -2
        msoAutoShape = 1
        msoChart = 3
        msoGroup = 6
        msoPicture = 13
        msoPlaceholder = 14
        msoTextBox = 17
    End Enum

    Public Enum MsoAutoShapeType
        msoShapeMixed = -2
        msoShapeNotPrimitive = 138
        msoShapeRectangle = 1
        msoShapeRoundedRectangle = 5
        msoShapeOval = 9
        msoShapeRightArrow = 33
        msoShapeLeftArrow = 34
        msoShapeUpArrow = 35
        msoShapeDownArrow = 36
        msoShapeLeftRightArrow = 37
        msoShapeUpDownArrow = 38
        msoShapeStripedRightArrow = 49
        msoShapeNotchedRightArrow = 50
        msoShapePentagon = 51
        msoShapeChevron = 52
        msoShapeRound1Rectangle = 151
        msoShapeRound2SameRectangle = 152
        msoShapeRound2DiagRectangle = 153
        msoShapeSnipRoundRectangle = 154
        msoShapeSnip1Rectangle = 155
        msoShapeSnip2SameRectangle = 156
        msoShapeSnip2DiagRectangle = 157
    End Enum

    Public Enum MsoLanguageID
        msoLanguageIDMixed = -2
        msoLanguageIDEnglishUS = 1033
        msoLanguageIDGerman = 1031
        msoLanguageIDFrench = 1036
        msoLanguageIDEnglishUK = 2057
        msoLanguageIDSwissGerman = 2055
        msoLanguageIDGermanAustria = 3079
    End Enum

    Public Enum MsoAppLanguageID
        msoLanguageIDInstall = 1
        msoLanguageIDUI = 2
    End Enum

    Public Enum MsoZOrderCmd
        msoBringToFront = 0
        msoSendToBack = 1
        msoBringForward = 2
        msoSendBackward = 3
    End Enum

    Public Interface IRibbonControl
        ReadOnly Property Id() As String
        ReadOnly Property Tag() As String
        ReadOnly Property Context() As Object
    End Interface

    Public Interface IRibbonUI
        Sub Invalidate()
        Sub InvalidateControl(ByVal ControlID As String)
    End Interface

    Public Interface IRibbonExtensibility
        Function GetCustomUI(ByVal RibbonID As String) As String
    End Interface

    ''' <summary>
    ''' The UI language the host runs in: the UI culture it started with, taken once (English for the
    ''' invariant culture, which is no language).
    ''' </summary>
    Public Class LanguageSettings
        Private ReadOnly started As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentUICulture
        Public ReadOnly Property LanguageID(ByVal Id As MsoAppLanguageID) As Integer
            Get
                ' The Id argument is ignored here and the thread's starting UI culture is returned
                ' for every kind. Office instead answers each MsoAppLanguageID from its own
                ' install and UI language settings.
                Return If(started.Equals(System.Globalization.CultureInfo.InvariantCulture), MsoLanguageID.msoLanguageIDEnglishUS, started.LCID)
            End Get
        End Property
    End Class

    ''' <summary>Built-in commands: only SlideReset, which puts the layout's placeholders back in place.</summary>
    Public Class CommandBars
        Private ReadOnly app As Microsoft.Office.Interop.PowerPoint.Application
        Friend Sub New(ByVal app As Microsoft.Office.Interop.PowerPoint.Application)
            Me.app = app
        End Sub
        Public Sub ExecuteMso(ByVal idMso As String)
            ' Any idMso other than SlideReset does nothing in this stub, unlike Office, whose
            ' ExecuteMso runs any built-in command by its id.
            If idMso <> "SlideReset" OrElse app.ActiveWindow Is Nothing Then Return
            Microsoft.Office.Interop.PowerPoint.PresentationXml.ResetSlide(CType(app.ActiveWindow.View.Slide, Microsoft.Office.Interop.PowerPoint.Slide))
        End Sub
    End Class

End Namespace

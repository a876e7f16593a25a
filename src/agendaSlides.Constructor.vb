' Windows Forms dialog whose constructor builds its controls, then stores a slide position and the
' current and previous outline and agenda flags.
Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form

    Private chTextStart As Boolean = False
    Private chTextDuration As Boolean = False

    Public Sub New(ByVal slidePosition As Integer, ByVal outline As Boolean, ByVal agenda As Boolean, ByVal previousOutline As Boolean, ByVal previousAgenda As Boolean)
        MyBase.New()
        InitializeComponent()
        mSlidePosition = slidePosition
        checkOutline = outline
        checkAgenda = agenda
        checkPreviousOutline = previousOutline
        checkPreviousAgenda = previousAgenda
        ' Each instance gets its own new, empty XmlDocument.
        xmlDummy = New System.Xml.XmlDocument
    End Sub

End Class

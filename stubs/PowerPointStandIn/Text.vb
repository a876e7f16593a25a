' Stand-in for PowerPoint's text (Microsoft.Office.Interop.PowerPoint): a shape's text with one
' font, paragraph format and language. Not PowerPoint.

Namespace Microsoft.Office.Interop.PowerPoint

    Public Class ColorFormat
        Public Property RGB() As Integer
        Public Property SchemeColor() As PpColorSchemeIndex
        Public Property ObjectThemeColor() As Integer
    End Class

    Public Class Font
        Public Property Name() As String = "Arial"
        Public Property Size() As Single = 18
        Public Property Bold() As MsoTriState = MsoTriState.msoFalse
        Public Property Italic() As MsoTriState = MsoTriState.msoFalse
        Public Property Underline() As MsoTriState = MsoTriState.msoFalse
        Public Property Shadow() As MsoTriState = MsoTriState.msoFalse
        Public Property Emboss() As MsoTriState = MsoTriState.msoFalse
        Public Property BaselineOffset() As Single
        Public Property AutoRotateNumbers() As MsoTriState = MsoTriState.msoFalse
        Public ReadOnly Property Color() As New ColorFormat
    End Class

    Public Class BulletFormat
        Public Property Visible() As MsoTriState = MsoTriState.msoFalse
        Public Property Character() As Integer
        Public Property RelativeSize() As Single = 1
        Public Property Type() As Integer
        Public Property UseTextColor() As MsoTriState = MsoTriState.msoTrue
        Public ReadOnly Property Font() As New Font
    End Class

    Public Class ParagraphFormat
        Public Property Alignment() As PpParagraphAlignment = PpParagraphAlignment.ppAlignLeft
        Public ReadOnly Property Bullet() As New BulletFormat
        Public Property SpaceWithin() As Single = 1
        Public Property SpaceBefore() As Single
        Public Property SpaceAfter() As Single
        Public Property LineRuleWithin() As MsoTriState = MsoTriState.msoTrue
        Public Property LineRuleBefore() As MsoTriState = MsoTriState.msoTrue
        Public Property LineRuleAfter() As MsoTriState = MsoTriState.msoTrue
    End Class

    Public Class TextFrame
        Private ReadOnly owner As Shape
        Friend Text As String = ""
        Friend ReadOnly Font As New Font
        Friend ReadOnly ParagraphFormat As New ParagraphFormat
        Friend LanguageID As MsoLanguageID = MsoLanguageID.msoLanguageIDEnglishUS
        Public Property MarginLeft() As Single = 7.2
        Public Property MarginRight() As Single = 7.2
        Public Property MarginTop() As Single = 3.6
        Public Property MarginBottom() As Single = 3.6
        Public Property Orientation() As Integer = 1
        Public Property WordWrap() As MsoTriState = MsoTriState.msoTrue
        Public Property AutoSize() As Integer
        Public Property VerticalAnchor() As Integer = 1
        Public Property HorizontalAnchor() As Integer = 1

        Friend Sub New(ByVal owner As Shape)
            Me.owner = owner
        End Sub

        Public ReadOnly Property Parent() As Shape
            Get
                Return owner
            End Get
        End Property

        Public ReadOnly Property HasText() As MsoTriState
            Get
                Return If(Text = "", MsoTriState.msoFalse, MsoTriState.msoTrue)
            End Get
        End Property

        Public ReadOnly Property TextRange() As TextRange
            Get
                Return New TextRange(Me, 1, -1)
            End Get
        End Property

        Public Sub DeleteText()
            Text = ""
        End Sub
    End Class

    ''' <summary>A stretch of a shape's text, from Start (1-based) for Length characters (-1: to the end).</summary>
    Public Class TextRange
        Implements IEnumerable
        Friend ReadOnly Frame As TextFrame
        Private ReadOnly rangeStart As Integer
        Private ReadOnly rangeLength As Integer

        Friend Sub New(ByVal frame As TextFrame, ByVal start As Integer, ByVal length As Integer)
            Me.Frame = frame
            rangeStart = Math.Max(1, Math.Min(start, frame.Text.Length + 1))
            rangeLength = If(length < 0, frame.Text.Length - rangeStart + 1, Math.Min(length, frame.Text.Length - rangeStart + 1))
        End Sub

        Public ReadOnly Property Start() As Integer
            Get
                Return rangeStart
            End Get
        End Property

        Public ReadOnly Property Length() As Integer
            Get
                Return rangeLength
            End Get
        End Property

        Public Property Text() As String
            Get
                Return Frame.Text.Substring(rangeStart - 1, rangeLength)
            End Get
            Set(ByVal value As String)
                Frame.Text = Frame.Text.Substring(0, rangeStart - 1) & value & Frame.Text.Substring(rangeStart - 1 + rangeLength)
            End Set
        End Property

        Public ReadOnly Property Font() As Font
            Get
                Return Frame.Font
            End Get
        End Property

        Public ReadOnly Property ParagraphFormat() As ParagraphFormat
            Get
                Return Frame.ParagraphFormat
            End Get
        End Property

        Public Property LanguageID() As MsoLanguageID
            Get
                Return Frame.LanguageID
            End Get
            Set(ByVal value As MsoLanguageID)
                Frame.LanguageID = value
            End Set
        End Property

        Public ReadOnly Property Parent() As TextFrame
            Get
                Return Frame
            End Get
        End Property

        Public Property IndentLevel() As Integer = 1

        ''' <summary>Puts the symbol in place of this range; the range's font becomes FontName.</summary>
        Public Function InsertSymbol(ByVal FontName As String, ByVal CharNumber As Integer, Optional ByVal Unicode As MsoTriState = MsoTriState.msoFalse) As TextRange
            Text = ChrW(CharNumber)
            Frame.Font.Name = FontName
            Return New TextRange(Frame, rangeStart, 1)
        End Function

        Public Function InsertAfter(Optional ByVal NewText As String = "") As TextRange
            Frame.Text = Frame.Text.Insert(rangeStart - 1 + rangeLength, NewText)
            Return New TextRange(Frame, rangeStart + rangeLength, NewText.Length)
        End Function

        Public Function Characters(Optional ByVal Start As Integer = -1, Optional ByVal Length As Integer = -1) As TextRange
            Return New TextRange(Frame, rangeStart + Math.Max(Start, 1) - 1, Length)
        End Function

        Public Function Paragraphs(Optional ByVal Start As Integer = -1, Optional ByVal Length As Integer = -1) As TextRange
            If Start < 1 Then Return Me
            Dim parts As String() = Text.Split(ChrW(13))
            Dim offset As Integer = 0
            For i As Integer = 0 To Start - 2
                offset += parts(i).Length + 1
            Next
            Dim count As Integer = Math.Max(Length, 1)
            Dim textLength As Integer = String.Join(ChrW(13), parts.Skip(Start - 1).Take(count)).Length
            Return New TextRange(Frame, rangeStart + offset, textLength)
        End Function

        ''' <summary>Each paragraph of the range.</summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim count As Integer = Text.Split(ChrW(13)).Length
            Return Enumerable.Range(1, count).Select(Function(i) Paragraphs(i, 1)).GetEnumerator()
        End Function

        Public Function Replace(ByVal FindWhat As String, ByVal ReplaceWhat As String) As TextRange
            Dim i As Integer = Text.IndexOf(FindWhat)
            If i < 0 Then Return Nothing
            Dim found As New TextRange(Frame, rangeStart + i, FindWhat.Length)
            found.Text = ReplaceWhat
            Return New TextRange(Frame, rangeStart + i, ReplaceWhat.Length)
        End Function

        Public Sub [Select]()
            Dim window As DocumentWindow = Application.Current.ActiveWindow
            If window IsNot Nothing Then window.Selection.SetText(Me)
        End Sub
    End Class

End Namespace

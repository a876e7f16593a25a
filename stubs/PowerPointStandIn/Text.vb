' Stand-in for PowerPoint's text (Microsoft.Office.Interop.PowerPoint): a shape's text with one
' font and paragraph format, characters with their own font name and language, and ranges that
' follow the edits. Not PowerPoint.

Namespace Microsoft.Office.Interop.PowerPoint

    Public Class ColorFormat
        Public Property RGB() As Integer
        Public Property SchemeColor() As PpColorSchemeIndex
        Public Property ObjectThemeColor() As Integer
    End Class

    ''' <summary>
    ''' A font. A text frame's own font holds the size, style and colour of all its text; the font of
    ''' a range of that text (TextRange.Font) hands those on to it, and its Name is the range's
    ''' characters' own.
    ''' </summary>
    Public Class Font
        Private ReadOnly range As TextRange
        Private nameValue As String = "Arial"
        Private sizeValue As Single = 18
        Private boldValue, italicValue, underlineValue, shadowValue, embossValue, autoRotateNumbersValue As MsoTriState
        Private baselineOffsetValue As Single
        Private ReadOnly colorValue As New ColorFormat

        Public Sub New()
        End Sub

        Friend Sub New(ByVal range As TextRange)
            Me.range = range
        End Sub

        ''' <summary>The font that holds the values: the text frame's for a range, else this one.</summary>
        Private ReadOnly Property Own() As Font
            Get
                ' Every range's font hands Size, Bold, Italic, Underline, Shadow, Emboss,
                ' BaselineOffset, AutoRotateNumbers and Color on to the frame's single font, so
                ' setting any of them on part of the text changes all of the shape's text, unlike
                ' PowerPoint, which formats only the range's own characters; only Name is kept per
                ' character.
                Return If(range Is Nothing, Me, range.Frame.Font)
            End Get
        End Property

        Public Property Name() As String
            Get
                Return If(range Is Nothing, nameValue, range.FontName)
            End Get
            Set(ByVal value As String)
                If range Is Nothing Then nameValue = value Else range.FontName = value
            End Set
        End Property

        Public Property Size() As Single
            Get
                Return Own.sizeValue
            End Get
            Set(ByVal value As Single)
                Own.sizeValue = value
            End Set
        End Property

        Public Property Bold() As MsoTriState
            Get
                Return Own.boldValue
            End Get
            Set(ByVal value As MsoTriState)
                Own.boldValue = value
            End Set
        End Property

        Public Property Italic() As MsoTriState
            Get
                Return Own.italicValue
            End Get
            Set(ByVal value As MsoTriState)
                Own.italicValue = value
            End Set
        End Property

        Public Property Underline() As MsoTriState
            Get
                Return Own.underlineValue
            End Get
            Set(ByVal value As MsoTriState)
                Own.underlineValue = value
            End Set
        End Property

        Public Property Shadow() As MsoTriState
            Get
                Return Own.shadowValue
            End Get
            Set(ByVal value As MsoTriState)
                Own.shadowValue = value
            End Set
        End Property

        Public Property Emboss() As MsoTriState
            Get
                Return Own.embossValue
            End Get
            Set(ByVal value As MsoTriState)
                Own.embossValue = value
            End Set
        End Property

        Public Property BaselineOffset() As Single
            Get
                Return Own.baselineOffsetValue
            End Get
            Set(ByVal value As Single)
                Own.baselineOffsetValue = value
            End Set
        End Property

        Public Property AutoRotateNumbers() As MsoTriState
            Get
                Return Own.autoRotateNumbersValue
            End Get
            Set(ByVal value As MsoTriState)
                Own.autoRotateNumbersValue = value
            End Set
        End Property

        Public ReadOnly Property Color() As ColorFormat
            Get
                Return Own.colorValue
            End Get
        End Property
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
        Private textValue As String = ""
        ''' <summary>Each character's own font name and language; Nothing and 0 stand for the frame's.</summary>
        Friend ReadOnly FontNames As New List(Of String)
        Friend ReadOnly Languages As New List(Of MsoLanguageID)
        Private ReadOnly ranges As New List(Of WeakReference)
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

        Friend Property Text() As String
            Get
                Return textValue
            End Get
            Set(ByVal value As String)
                Edit(0, textValue.Length, value, Nothing)
            End Set
        End Property

        ''' <summary>Keeps the range (as long as it is used) to follow this frame's edits.</summary>
        Friend Sub Follow(ByVal range As TextRange)
            ranges.RemoveAll(Function(r) Not r.IsAlive)
            ranges.Add(New WeakReference(range))
        End Sub

        ''' <summary>
        ''' Replaces count characters from index (0-based) by newText, which takes the font name and
        ''' language of the character before it (else of the first). The frame's ranges but the edited
        ''' one follow the edit.
        ''' </summary>
        Friend Sub Edit(ByVal index As Integer, ByVal count As Integer, ByVal newText As String, ByVal edited As TextRange)
            Dim model As Integer = Math.Max(index - 1, 0)
            Dim fontName As String = If(model < FontNames.Count, FontNames(model), Nothing)
            Dim language As MsoLanguageID = If(model < Languages.Count, Languages(model), 0)
            textValue = textValue.Remove(index, count).Insert(index, newText)
            FontNames.RemoveRange(index, count)
            FontNames.InsertRange(index, Enumerable.Repeat(fontName, newText.Length))
            Languages.RemoveRange(index, count)
            Languages.InsertRange(index, Enumerable.Repeat(language, newText.Length))
            For Each r As WeakReference In ranges.ToList()
                Dim range As TextRange = TryCast(r.Target, TextRange)
                If range IsNot Nothing AndAlso range IsNot edited Then range.Follow(index, count, newText.Length)
            Next
        End Sub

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

    ''' <summary>
    ''' A stretch of a shape's text, from Start (1-based) for Length characters (-1: to the end). It
    ''' follows the edits of the text before it; removed, it becomes an empty range at that place.
    ''' </summary>
    Public Class TextRange
        Implements IEnumerable
        Friend ReadOnly Frame As TextFrame
        Private rangeStart As Integer
        Private rangeLength As Integer

        Friend Sub New(ByVal frame As TextFrame, ByVal start As Integer, ByVal length As Integer)
            Me.Frame = frame
            rangeStart = Math.Max(1, Math.Min(start, frame.Text.Length + 1))
            rangeLength = If(length < 0, frame.Text.Length - rangeStart + 1, Math.Min(length, frame.Text.Length - rangeStart + 1))
            frame.Follow(Me)
        End Sub

        ''' <summary>Follows an edit of the frame's text that replaced removed characters from index (0-based) by added ones.</summary>
        Friend Sub Follow(ByVal index As Integer, ByVal removed As Integer, ByVal added As Integer)
            Dim first As Integer = rangeStart - 1
            Dim last As Integer = first + rangeLength
            Dim newFirst As Integer = If(first <= index, first, If(first >= index + removed, first + added - removed, index + added))
            Dim newLast As Integer = If(last <= index, last, If(last >= index + removed, last + added - removed, index + added))
            rangeStart = newFirst + 1
            rangeLength = newLast - newFirst
        End Sub

        ''' <summary>The value its characters share in that list of the frame (Nothing: the frame's value), else mixed.</summary>
        Private Function Own(Of T)(ByVal list As List(Of T), ByVal frameValue As T, ByVal mixed As T) As T
            Dim values As List(Of T) = list.Skip(rangeStart - 1).Take(rangeLength).Select(Function(v) If(EqualityComparer(Of T).Default.Equals(v, Nothing), frameValue, v)).Distinct().ToList()
            Return If(values.Count = 0, frameValue, If(values.Count = 1, values(0), mixed))
        End Function

        ''' <summary>Gives its characters that value; for the whole text it becomes the frame's (the result True) and no character keeps its own.</summary>
        Private Function SetOwn(Of T)(ByVal list As List(Of T), ByVal value As T) As Boolean
            Dim whole As Boolean = rangeStart = 1 AndAlso rangeLength = Frame.Text.Length
            For i As Integer = rangeStart - 1 To rangeStart + rangeLength - 2
                list(i) = If(whole, Nothing, value)
            Next
            Return whole
        End Function

        Friend Property FontName() As String
            Get
                Return Own(Frame.FontNames, Frame.Font.Name, "")
            End Get
            Set(ByVal value As String)
                If SetOwn(Frame.FontNames, value) Then Frame.Font.Name = value
            End Set
        End Property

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
                Frame.Edit(rangeStart - 1, rangeLength, value, Me)
                rangeLength = value.Length
            End Set
        End Property

        Public ReadOnly Property Font() As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property ParagraphFormat() As ParagraphFormat
            Get
                ' Every range of a frame hands back the same ParagraphFormat, so alignment,
                ' spacing and bullets set through one paragraph apply to all paragraphs of the
                ' shape, unlike PowerPoint, where each paragraph keeps its own format.
                Return Frame.ParagraphFormat
            End Get
        End Property

        Public Property LanguageID() As MsoLanguageID
            Get
                Return Own(Frame.Languages, Frame.LanguageID, MsoLanguageID.msoLanguageIDMixed)
            End Get
            Set(ByVal value As MsoLanguageID)
                If SetOwn(Frame.Languages, value) Then Frame.LanguageID = value
            End Set
        End Property

        Public ReadOnly Property Parent() As TextFrame
            Get
                Return Frame
            End Get
        End Property

        ''' <summary>
        ''' IndentLevel lives only on this range object: each new range starts at 1, and setting it
        ''' changes neither the text nor any other range, unlike PowerPoint, where the level belongs
        ''' to the paragraph and stays with it.
        ''' </summary>
        Public Property IndentLevel() As Integer = 1

        ''' <summary>Puts the symbol in place of this range; its character's font becomes FontName.</summary>
        Public Function InsertSymbol(ByVal FontName As String, ByVal CharNumber As Integer, Optional ByVal Unicode As MsoTriState = MsoTriState.msoFalse) As TextRange
            ' The Unicode argument is ignored and CharNumber always goes through ChrW as a Unicode
            ' code point, whereas PowerPoint reads it as a Unicode value only when Unicode is
            ' msoTrue.
            Text = ChrW(CharNumber)
            Me.FontName = FontName
            Return New TextRange(Frame, rangeStart, 1)
        End Function

        Public Function InsertAfter(Optional ByVal NewText As String = "") As TextRange
            Frame.Edit(rangeStart - 1 + rangeLength, 0, NewText, Nothing)
            Return New TextRange(Frame, rangeStart + rangeLength, NewText.Length)
        End Function

        Public Function Characters(Optional ByVal Start As Integer = -1, Optional ByVal Length As Integer = -1) As TextRange
            ' A Length left at -1 makes the range run to the end of the frame's text, whereas
            ' PowerPoint returns a single character when Start is given without Length.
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
            ' Each paragraph but the last holds the mark that ends it.
            If Start - 1 + count < parts.Length Then textLength += 1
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

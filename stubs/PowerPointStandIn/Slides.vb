' Stand-in for PowerPoint's slides, layouts, masters and designs (Microsoft.Office.Interop.PowerPoint),
' kept in memory. Not PowerPoint.

Namespace Microsoft.Office.Interop.PowerPoint

    Public Class Sequence
        Friend ReadOnly Effects As New List(Of Effect)
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Effect
            Get
                Return Effects(Index - 1)
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Effects.Count
            End Get
        End Property
        ''' <summary>
        ''' This stub ignores effectId, and the effect always goes at the end with no kind, level or
        ''' trigger. PowerPoint's AddEffect builds an effect of the given kind.
        ''' </summary>
        Public Function AddEffect(ByVal Shape As Shape, ByVal effectId As Integer) As Effect
            Dim added As New Effect With {.Shape = Shape, .Owner = Me}
            Effects.Add(added)
            Return added
        End Function
    End Class

    Public Class Effect
        Public Property Shape() As Shape
        Friend Owner As Sequence
        Public Sub Delete()
            Owner.Effects.Remove(Me)
        End Sub
    End Class

    Public Class Sequences
        Inherits OneBasedList(Of Sequence)
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Sequence
            Get
                Return List(Index - 1)
            End Get
        End Property
        ''' <summary>
        ''' Index is ignored, so the new sequence always goes last. PowerPoint inserts it at Index.
        ''' </summary>
        Public Function Add(Optional ByVal Index As Integer = -1) As Sequence
            Dim added As New Sequence
            List.Add(added)
            Return added
        End Function
    End Class

    Public Class TimeLine
        Public ReadOnly Property MainSequence() As New Sequence
        Public ReadOnly Property InteractiveSequences() As New Sequences
    End Class

    Public Class HeaderFooter
        Public Property Visible() As MsoTriState = MsoTriState.msoFalse
        Public Property Text() As String = ""
    End Class

    Public Class HeadersFooters
        Public ReadOnly Property SlideNumber() As New HeaderFooter
        Public ReadOnly Property Footer() As New HeaderFooter
        Public ReadOnly Property DateAndTime() As New HeaderFooter
        Public Property DisplayOnTitleSlide() As MsoTriState = MsoTriState.msoTrue
    End Class

    ''' <summary>What slides, layouts and masters share: shapes, a timeline, headers and footers.</summary>
    Public MustInherit Class SlideBase
        Implements IShapeHolder
        Public ReadOnly Property Shapes() As Shapes Implements IShapeHolder.Shapes
        Public ReadOnly Property TimeLine() As New TimeLine
        Public ReadOnly Property HeadersFooters() As New HeadersFooters
        Public ReadOnly Property Tags() As New Tags
        Public Property Name() As String = ""

        Protected Sub New()
            Shapes = New Shapes(Me)
        End Sub
    End Class

    Public Class NotesPage
        Inherits SlideBase
    End Class

    Public Class TextStyleLevel
        Public ReadOnly Property ParagraphFormat() As New ParagraphFormat
        Public ReadOnly Property Font() As New Font
    End Class

    Public Class TextStyleLevels
        Inherits OneBasedList(Of TextStyleLevel)
        Default Public ReadOnly Property Item(ByVal Index As Integer) As TextStyleLevel
            Get
                Return List(Index - 1)
            End Get
        End Property
    End Class

    Public Class TextStyle
        Public ReadOnly Property Levels() As New TextStyleLevels
        Public ReadOnly Property TextFrame() As New TextFrame(New Shape)
        Public Sub New()
            For i As Integer = 1 To 5
                Levels.List.Add(New TextStyleLevel)
            Next
        End Sub
    End Class

    Public Class TextStyles
        Private ReadOnly styles As New Dictionary(Of PpTextStyleType, TextStyle)
        Default Public ReadOnly Property Item(ByVal Type As PpTextStyleType) As TextStyle
            Get
                If Not styles.ContainsKey(Type) Then styles(Type) = New TextStyle
                Return styles(Type)
            End Get
        End Property
    End Class

    Public Class Master
        Inherits SlideBase
        Public ReadOnly Property CustomLayouts() As CustomLayouts
        Public ReadOnly Property TextStyles() As New TextStyles
        Public Property Width() As Single = 720
        Public Property Height() As Single = 540
        Friend Property OwnerDesign() As Design

        Public Sub New()
            CustomLayouts = New CustomLayouts(Me)
        End Sub

        Public ReadOnly Property Design() As Design
            Get
                Return OwnerDesign
            End Get
        End Property

        ''' <summary>Takes the first design of the theme file in place of this master's design.</summary>
        Public Sub ApplyTheme(ByVal themeName As String)
            OwnerDesign.Owner.ApplyTemplate(themeName)
        End Sub
    End Class

    Public Class CustomLayout
        Inherits SlideBase
        Friend Property Master() As Master

        Public ReadOnly Property Design() As Design
            Get
                Return Master.OwnerDesign
            End Get
        End Property

        Public ReadOnly Property Index() As Integer
            Get
                Return Master.CustomLayouts.List.IndexOf(Me) + 1
            End Get
        End Property

        Public ReadOnly Property Parent() As Master
            Get
                Return Master
            End Get
        End Property

        ''' <summary>Throws while a slide uses the layout, as PowerPoint does.</summary>
        Public Sub Delete()
            For Each d As Design In Design.Owner.Designs
                If Design.Owner.Slides.List.Any(Function(s) s.CustomLayout Is Me) Then Throw New InvalidOperationException("This layout is in use and can't be deleted.")
            Next
            Master.CustomLayouts.List.Remove(Me)
        End Sub

        Public Function Duplicate() As CustomLayout
            Dim copy As CustomLayout = PresentationXml.CloneLayout(Me)
            Master.CustomLayouts.List.Insert(Index, copy)
            Return copy
        End Function

        Public Sub MoveTo(ByVal toPos As Integer)
            Master.CustomLayouts.List.Remove(Me)
            Master.CustomLayouts.List.Insert(toPos - 1, Me)
        End Sub
    End Class

    Public Class CustomLayouts
        Inherits OneBasedList(Of CustomLayout)
        Private ReadOnly owner As Master

        Friend Sub New(ByVal owner As Master)
            Me.owner = owner
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As CustomLayout
            Get
                Return ByNumberOrName(Index, Function(l, name) l.Name = name)
            End Get
        End Property

        Public Function Add(ByVal Index As Integer) As CustomLayout
            Dim layout As New CustomLayout With {.Master = owner, .Name = "Custom Layout"}
            List.Insert(Math.Min(Index - 1, List.Count), layout)
            Return layout
        End Function

        Friend Function Append(ByVal layout As CustomLayout) As CustomLayout
            layout.Master = owner
            List.Add(layout)
            Return layout
        End Function
    End Class

    Public Class Design
        Public Property Name() As String = ""
        Public Property Preserved() As MsoTriState = MsoTriState.msoFalse
        Public ReadOnly Property SlideMaster() As New Master
        Friend Property Owner() As Presentation

        Public ReadOnly Property Index() As Integer
            Get
                Return Owner.Designs.List.IndexOf(Me) + 1
            End Get
        End Property

        Public Sub Delete()
            Owner.Designs.List.Remove(Me)
        End Sub
    End Class

    Public Class Designs
        Inherits OneBasedList(Of Design)
        Private ReadOnly owner As Presentation

        Friend Sub New(ByVal owner As Presentation)
            Me.owner = owner
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Design
            Get
                Return ByNumberOrName(Index, Function(d, name) d.Name = name)
            End Get
        End Property

        ''' <summary>
        ''' Index is ignored here, so the design is always appended. PowerPoint inserts it at Index.
        ''' </summary>
        Public Function Add(ByVal designName As String, Optional ByVal Index As Integer = -1) As Design
            Dim added As New Design With {.Name = designName}
            Return Append(added)
        End Function

        Friend Function Append(ByVal added As Design) As Design
            added.Owner = owner
            added.SlideMaster.OwnerDesign = added
            List.Add(added)
            Return added
        End Function
    End Class

    Public Class Slide
        Inherits SlideBase
        Public Property SlideID() As Integer
        Private layoutField As CustomLayout
        ''' <summary>Assigning a layout, even the one it has, applies it to a slide of a presentation: its placeholders take the layout's places.</summary>
        Public Property CustomLayout() As CustomLayout
            Get
                Return layoutField
            End Get
            Set(ByVal value As CustomLayout)
                layoutField = value
                If Presentation IsNot Nothing AndAlso value IsNot Nothing Then PresentationXml.ResetSlide(Me)
            End Set
        End Property
        Public Property Layout() As PpSlideLayout = PpSlideLayout.ppLayoutCustom
        Public Property FollowMasterBackground() As MsoTriState = MsoTriState.msoTrue
        Public Property DisplayMasterShapes() As MsoTriState = MsoTriState.msoTrue
        Public ReadOnly Property NotesPage() As New SlideRange({New NotesPage})
        Friend Property Presentation() As Presentation

        Public ReadOnly Property SlideIndex() As Integer
            Get
                Return Presentation.Slides.List.IndexOf(Me) + 1
            End Get
        End Property

        Public ReadOnly Property SlideNumber() As Integer
            Get
                ' Here SlideNumber always equals SlideIndex. In PowerPoint it is shifted by the
                ' presentation's first slide number from page setup.
                Return SlideIndex
            End Get
        End Property

        Public Property Design() As Design
            Get
                Return CustomLayout.Design
            End Get
            Set(ByVal value As Design)
                CustomLayout = value.SlideMaster.CustomLayouts(1)
            End Set
        End Property

        Public ReadOnly Property Master() As Master
            Get
                Return CustomLayout.Master
            End Get
        End Property

        Public ReadOnly Property Parent() As Presentation
            Get
                Return Presentation
            End Get
        End Property

        Public Sub Delete()
            Presentation.Slides.List.Remove(Me)
        End Sub

        Public Sub Copy()
            Clipboard.Put(New SlideRange({Me}))
        End Sub

        Public Function Duplicate() As SlideRange
            Dim copy As Slide = PresentationXml.CloneSlide(Me, Presentation)
            Presentation.Slides.Insert(copy, SlideIndex + 1)
            Return New SlideRange({copy})
        End Function

        Public Sub MoveTo(ByVal toPos As Integer)
            Presentation.Slides.List.Remove(Me)
            Presentation.Slides.List.Insert(toPos - 1, Me)
        End Sub

        ''' <summary>Writes a PNG of the slide: a white page with each visible shape's outline.</summary>
        Public Sub Export(ByVal FileName As String, ByVal FilterName As String, Optional ByVal ScaleWidth As Integer = 0, Optional ByVal ScaleHeight As Integer = 0)
            ' This stub ignores FilterName and always writes a PNG of gray shape outlines, 320 by
            ' 240 when no scale is given. PowerPoint renders the slide's content in the format
            ' that FilterName names.
            Dim w As Integer = If(ScaleWidth > 0, ScaleWidth, 320)
            Dim h As Integer = If(ScaleHeight > 0, ScaleHeight, 240)
            Using picture As New Bitmap(w, h), g As Graphics = Graphics.FromImage(picture)
                g.Clear(Color.White)
                Dim fx As Single = w / Master.Width, fy As Single = h / Master.Height
                For Each s As Shape In Shapes.List.Where(Function(x) x.Visible <> MsoTriState.msoFalse)
                    g.DrawRectangle(Pens.Gray, s.Left * fx, s.Top * fy, Math.Max(1, s.Width * fx), Math.Max(1, s.Height * fy))
                Next
                ' Through a managed stream, so that a path joined with "\" is mapped as for other files.
                Using file As IO.FileStream = IO.File.Create(FileName)
                    picture.Save(file, Imaging.ImageFormat.Png)
                End Using
            End Using
        End Sub

        Public Sub [Select]()
            Dim window As DocumentWindow = Application.Current.ActiveWindow
            If window IsNot Nothing AndAlso window.Presentation Is Presentation Then window.View.GotoSlide(SlideIndex)
        End Sub
    End Class

    ''' <summary>Several slides at once; reading gives the first slide's value.</summary>
    Public Class SlideRange
        Inherits OneBasedList(Of Object)

        Public Sub New(ByVal slides As IEnumerable)
            For Each s As Object In slides
                List.Add(s)
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Object
            Get
                Return List(Index - 1)
            End Get
        End Property

        Private ReadOnly Property First() As SlideBase
            Get
                Return CType(List(0), SlideBase)
            End Get
        End Property

        Public ReadOnly Property Shapes() As Shapes
            Get
                Return First.Shapes
            End Get
        End Property

        Public ReadOnly Property Tags() As Tags
            Get
                Return First.Tags
            End Get
        End Property

        Public ReadOnly Property TimeLine() As TimeLine
            Get
                Return First.TimeLine
            End Get
        End Property

        Public ReadOnly Property SlideID() As Integer
            Get
                Return CType(List(0), Slide).SlideID
            End Get
        End Property

        Public ReadOnly Property SlideIndex() As Integer
            Get
                Return CType(List(0), Slide).SlideIndex
            End Get
        End Property

        Public Property CustomLayout() As CustomLayout
            Get
                Return CType(List(0), Slide).CustomLayout
            End Get
            Set(ByVal value As CustomLayout)
                For Each s As Slide In List
                    s.CustomLayout = value
                Next
            End Set
        End Property

        Public ReadOnly Property NotesPage() As SlideRange
            Get
                Return CType(List(0), Slide).NotesPage
            End Get
        End Property

        Public Sub Copy()
            Clipboard.Put(Me)
        End Sub

        ''' <summary>Selects these slides in the active window (a slide selection, as in the thumbnails or slide sorter).</summary>
        Public Sub [Select]()
            Dim window As DocumentWindow = Application.Current.ActiveWindow
            If window IsNot Nothing Then window.Selection.SetSlides(List.Cast(Of Slide).ToList())
        End Sub

        Public Sub Delete()
            For Each s As Slide In List.ToList()
                s.Delete()
            Next
        End Sub
    End Class

    Public Class Slides
        Inherits OneBasedList(Of Slide)
        Private ReadOnly owner As Presentation

        Friend Sub New(ByVal owner As Presentation)
            Me.owner = owner
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Slide
            Get
                Return ByNumberOrName(Index, Function(s, name) s.Name = name)
            End Get
        End Property

        Friend Function Insert(ByVal slide As Slide, ByVal index As Integer) As Slide
            slide.Presentation = owner
            If slide.SlideID = 0 OrElse List.Any(Function(s) s.SlideID = slide.SlideID) Then slide.SlideID = owner.NewSlideID()
            If slide.Name = "" Then slide.Name = "Slide" & slide.SlideID
            List.Insert(Math.Max(0, Math.Min(index - 1, List.Count)), slide)
            Return slide
        End Function

        Public Function AddSlide(ByVal Index As Integer, ByVal pCustomLayout As CustomLayout) As Slide
            Dim slide As New Slide With {.CustomLayout = pCustomLayout}
            PresentationXml.FillFromLayout(slide)
            CType(slide.NotesPage(1), NotesPage).Shapes.AddPlaceholder(PpPlaceholderType.ppPlaceholderBody, 50, 400, 620, 300).Name = "Notes Placeholder"
            Return Insert(slide, Index)
        End Function

        Public Function Add(ByVal Index As Integer, ByVal Layout As PpSlideLayout) As Slide
            ' This always uses the master's first custom layout, whatever Layout is; only
            ' ppLayoutBlank changes the result, by dropping placeholders. PowerPoint picks a
            ' layout matching the PpSlideLayout value.
            Dim slide As Slide = AddSlide(Index, owner.SlideMaster.CustomLayouts(1))
            slide.Layout = Layout
            ' A blank slide has no placeholders.
            If Layout = PpSlideLayout.ppLayoutBlank Then slide.Shapes.List.RemoveAll(Function(s) s.Type = MsoShapeType.msoPlaceholder)
            Return slide
        End Function

        Public Function FindBySlideID(ByVal SlideID As Integer) As Slide
            Dim found As Slide = List.FirstOrDefault(Function(s) s.SlideID = SlideID)
            If found Is Nothing Then Throw New ArgumentException("No slide with that ID.")
            Return found
        End Function

        Public Function Range(Optional ByVal Index As Object = Nothing) As SlideRange
            Return New SlideRange(Picked(Index, Function(i) Item(i)))
        End Function

        ''' <summary>Inserts slides SlideStart..SlideEnd of the file after Index; they take this presentation's layouts of the same name.</summary>
        Public Function InsertFromFile(ByVal FileName As String, ByVal Index As Integer, Optional ByVal SlideStart As Integer = 1, Optional ByVal SlideEnd As Integer = -1) As Integer
            Dim source As Presentation = PresentationXml.Load(FileName)
            If SlideEnd < 0 Then SlideEnd = source.Slides.Count
            Dim count As Integer = 0
            For i As Integer = SlideStart To SlideEnd
                Insert(PresentationXml.CloneSlide(source.Slides(i), owner), Index + 1 + count)
                count += 1
            Next
            Return count
        End Function

        ''' <summary>Pastes the clipboard's slides at Index (at the end when -1).</summary>
        Public Function Paste(Optional ByVal Index As Integer = -1) As SlideRange
            Dim pasted As New List(Of Slide)
            Dim at As Integer = If(Index < 0, List.Count + 1, Index)
            For Each source As Slide In Clipboard.Slides()
                pasted.Add(Insert(PresentationXml.CloneSlide(source, owner), at + pasted.Count))
            Next
            Return New SlideRange(pasted)
        End Function
    End Class

End Namespace

' Stand-in for PowerPoint's application, presentations, windows and selection
' (Microsoft.Office.Interop.PowerPoint), kept in memory. Not PowerPoint.

Namespace Microsoft.Office.Interop.PowerPoint

    Public Class PageSetup
        Public Property SlideWidth() As Single = 720
        Public Property SlideHeight() As Single = 540
    End Class

    Public Class Presentation
        Public ReadOnly Property Slides() As Slides
        Public ReadOnly Property Designs() As Designs
        Public ReadOnly Property CustomXMLParts() As New CustomXMLParts
        Public ReadOnly Property PageSetup() As New PageSetup
        Public ReadOnly Property Tags() As New Tags
        Public Property FullName() As String = ""
        Public Property Saved() As MsoTriState = MsoTriState.msoTrue
        Public Property [ReadOnly]() As MsoTriState = MsoTriState.msoFalse
        Public Property Application() As Application
        Public Property DefaultLanguageID() As MsoLanguageID = MsoLanguageID.msoLanguageIDEnglishUS
        Private lastSlideID As Integer = 255

        Public Sub New()
            Slides = New Slides(Me)
            Designs = New Designs(Me)
        End Sub

        Friend Function NewSlideID() As Integer
            lastSlideID = Math.Max(lastSlideID, If(Slides.List.Count = 0, 0, Slides.List.Max(Function(s) s.SlideID))) + 1
            Return lastSlideID
        End Function

        Public ReadOnly Property Name() As String
            Get
                Return IO.Path.GetFileName(FullName)
            End Get
        End Property

        Public ReadOnly Property Path() As String
            Get
                Return IO.Path.GetDirectoryName(FullName)
            End Get
        End Property

        Public ReadOnly Property SlideMaster() As Master
            Get
                Return Designs(1).SlideMaster
            End Get
        End Property

        Public ReadOnly Property Windows() As DocumentWindows
            Get
                Dim mine As New DocumentWindows
                mine.List.AddRange(Application.Windows.List.Where(Function(w) w.Presentation Is Me))
                Return mine
            End Get
        End Property

        Public Sub Save()
            PresentationXml.Save(Me, FullName)
        End Sub

        Public Sub SaveAs(ByVal FileName As String, Optional ByVal FileFormat As PpSaveAsFileType = PpSaveAsFileType.ppSaveAsDefault, Optional ByVal EmbedTrueTypeFonts As MsoTriState = MsoTriState.msoFalse)
            ' FileFormat and EmbedTrueTypeFonts are ignored, so every format is written as the
            ' same XML; in PowerPoint they choose the saved file type and whether fonts are
            ' embedded.
            FullName = FileName
            Save()
        End Sub

        Public Sub Close()
            Application.ClosePresentation(Me)
        End Sub

        ''' <summary>The template's designs replace this presentation's; slides keep their layout by name where it exists.</summary>
        Public Sub ApplyTemplate(ByVal FileName As String)
            Dim template As Presentation = PresentationXml.Load(FileName)
            Designs.List.Clear()
            For Each d As Design In template.Designs.List
                Designs.Append(d)
            Next
            For Each s As Slide In Slides.List
                Dim oldName As String = If(s.CustomLayout Is Nothing, "", s.CustomLayout.Name)
                s.CustomLayout = If(SlideMaster.CustomLayouts.List.FirstOrDefault(Function(l) l.Name = oldName), SlideMaster.CustomLayouts(1))
            Next
        End Sub

        Public Sub ApplyTheme(ByVal themeName As String)
            ApplyTemplate(themeName)
        End Sub
    End Class

    Public Class Presentations
        Inherits OneBasedList(Of Presentation)
        Private ReadOnly owner As Application

        Friend Sub New(ByVal owner As Application)
            Me.owner = owner
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Presentation
            Get
                Return ByNumberOrName(Index, Function(p, name) p.Name = name OrElse p.FullName = name)
            End Get
        End Property

        ''' <summary>A new presentation with one blank design and layout.</summary>
        Public Function Add(Optional ByVal WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation
            Dim pres As New Presentation With {.FullName = "Presentation" & (List.Count + 1)}
            Dim design As Design = pres.Designs.Add("Office Theme")
            design.SlideMaster.CustomLayouts.Add(1).Name = "Title Slide"
            Return Register(pres, WithWindow)
        End Function

        Public Function Open(ByVal FileName As String, Optional ByVal [ReadOnly] As MsoTriState = MsoTriState.msoFalse, Optional ByVal Untitled As MsoTriState = MsoTriState.msoFalse, Optional ByVal WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation
            ' The Untitled argument is ignored, so the loaded presentation keeps the file's name
            ' as FullName; in PowerPoint, msoTrue opens it as an untitled copy.
            Dim pres As Presentation = PresentationXml.Load(FileName)
            pres.ReadOnly = [ReadOnly]
            Return Register(pres, WithWindow)
        End Function

        Private Function Register(ByVal pres As Presentation, ByVal withWindow As MsoTriState) As Presentation
            pres.Application = owner
            List.Add(pres)
            If withWindow <> MsoTriState.msoFalse Then owner.OpenWindow(pres)
            Return pres
        End Function
    End Class

    Public Class DocumentWindows
        Inherits OneBasedList(Of DocumentWindow)
        Default Public ReadOnly Property Item(ByVal Index As Integer) As DocumentWindow
            Get
                Return List(Index - 1)
            End Get
        End Property
    End Class

    Public Class Pane
        Public Property ViewType() As PpViewType = PpViewType.ppViewSlide
        ''' <summary>
        ''' An empty body, so the active pane never changes; in PowerPoint this makes the pane
        ''' active.
        ''' </summary>
        Public Sub Activate()
        End Sub
    End Class

    Public Class Panes
        Inherits OneBasedList(Of Pane)
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Pane
            Get
                Return List(Index - 1)
            End Get
        End Property
    End Class

    Public Class View
        Private ReadOnly window As DocumentWindow
        Friend CurrentIndex As Integer = 1
        Public Property Zoom() As Integer = 100
        Public Property Type() As PpViewType = PpViewType.ppViewNormal

        Friend Sub New(ByVal window As DocumentWindow)
            Me.window = window
        End Sub

        Public ReadOnly Property Slide() As Object
            Get
                If window.Presentation.Slides.Count = 0 Then Return Nothing
                CurrentIndex = Math.Max(1, Math.Min(CurrentIndex, window.Presentation.Slides.Count))
                Return window.Presentation.Slides(CurrentIndex)
            End Get
        End Property

        Public Sub GotoSlide(ByVal Index As Integer)
            CurrentIndex = Index
            window.Selection.Unselect()
        End Sub

        ''' <summary>Pastes the clipboard onto the current slide (shapes) or after it (slides), selecting what was pasted.</summary>
        Public Sub Paste()
            If Clipboard.Slides().Any() Then
                window.Presentation.Slides.Paste(CurrentIndex + 1)
                Return
            End If
            CType(Slide, Slide).Shapes.Paste().Select()
        End Sub
    End Class

    Public Class Selection
        Private ReadOnly window As DocumentWindow
        Private shapes As New List(Of Shape)
        Private slides As New List(Of Slide)
        Private text As TextRange
        Public ReadOnly Property Type() As PpSelectionType = PpSelectionType.ppSelectionNone

        Friend Sub New(ByVal window As DocumentWindow)
            Me.window = window
        End Sub

        Public ReadOnly Property ShapeRange() As ShapeRange
            Get
                If Type = PpSelectionType.ppSelectionText Then Return New ShapeRange({text.Frame.Parent})
                If Type <> PpSelectionType.ppSelectionShapes Then Throw New InvalidOperationException("Nothing appropriate is currently selected.")
                Return New ShapeRange(shapes)
            End Get
        End Property

        Public ReadOnly Property SlideRange() As SlideRange
            Get
                If Type = PpSelectionType.ppSelectionSlides Then Return New SlideRange(slides)
                Return New SlideRange({window.View.Slide})
            End Get
        End Property

        Public ReadOnly Property HasChildShapeRange() As Boolean
            Get
                Return Type = PpSelectionType.ppSelectionShapes AndAlso shapes.Any(Function(s) TypeOf s.Parent Is Shape)
            End Get
        End Property

        Public ReadOnly Property ChildShapeRange() As ShapeRange
            Get
                Return New ShapeRange(shapes.Where(Function(s) TypeOf s.Parent Is Shape))
            End Get
        End Property

        Public ReadOnly Property TextRange() As TextRange
            Get
                If Type <> PpSelectionType.ppSelectionText Then Throw New InvalidOperationException("Nothing appropriate is currently selected.")
                Return text
            End Get
        End Property

        Public Sub Unselect()
            shapes = New List(Of Shape)
            _Type = PpSelectionType.ppSelectionNone
            window.Application.RaiseSelectionChange(Me)
        End Sub

        Friend Sub SetShapes(ByVal selected As List(Of Shape))
            shapes = selected
            _Type = If(selected.Count = 0, PpSelectionType.ppSelectionNone, PpSelectionType.ppSelectionShapes)
            window.Application.RaiseSelectionChange(Me)
        End Sub

        Friend Sub SetSlides(ByVal selected As List(Of Slide))
            slides = selected
            _Type = PpSelectionType.ppSelectionSlides
            window.Application.RaiseSelectionChange(Me)
        End Sub

        Friend Sub SetText(ByVal selected As TextRange)
            text = selected
            _Type = PpSelectionType.ppSelectionText
            window.Application.RaiseSelectionChange(Me)
        End Sub
    End Class

    Public Class DocumentWindow
        Public ReadOnly Property Presentation() As Presentation
        Public ReadOnly Property Application() As Application
        Public ReadOnly Property Selection() As Selection
        Public ReadOnly Property View() As View
        Public ReadOnly Property Panes() As New Panes
        Public Property ViewType() As PpViewType = PpViewType.ppViewNormal

        Friend Sub New(ByVal app As Application, ByVal pres As Presentation)
            Application = app
            Presentation = pres
            Selection = New Selection(Me)
            View = New View(Me)
            Panes.List.Add(New Pane)
            Panes.List.Add(New Pane)
        End Sub

        Public ReadOnly Property ActivePane() As Pane
            Get
                ' Always the second of the two panes made in the constructor, whatever
                ' Pane.Activate was called on; in PowerPoint this is the pane that is actually
                ' active.
                Return Panes(2)
            End Get
        End Property

        Public Sub Activate()
            Application.ActivateWindow(Me)
        End Sub
    End Class

    Public Class SlideShowWindow
        Public ReadOnly Property Presentation() As Presentation
        Friend Sub New(ByVal pres As Presentation)
            Presentation = pres
        End Sub
    End Class

    Public Delegate Sub EApplication_WindowActivateEventHandler(ByVal Pres As Presentation, ByVal Wn As DocumentWindow)
    Public Delegate Sub EApplication_WindowSelectionChangeEventHandler(ByVal Sel As Selection)
    Public Delegate Sub EApplication_SlideShowBeginEventHandler(ByVal Wn As SlideShowWindow)
    Public Delegate Sub EApplication_SlideShowEndEventHandler(ByVal Pres As Presentation)
    Public Delegate Sub EApplication_PresentationPrintEventHandler(ByVal Pres As Presentation)
    Public Delegate Sub EApplication_PresentationCloseEventHandler(ByVal Pres As Presentation)

    Public Class Application
        ''' <summary>The one running application, as PowerPoint has.</summary>
        Public Shared Current As Application
        Public ReadOnly Property Presentations() As Presentations
        Public ReadOnly Property Windows() As New DocumentWindows
        Public ReadOnly Property LanguageSettings() As New LanguageSettings
        Public ReadOnly Property CommandBars() As CommandBars
        ''' <summary>
        ''' A fixed string, unlike PowerPoint, which reports the version of the running application.
        ''' </summary>
        Public ReadOnly Property Version() As String = "12.0"
        Private activeWindowField As DocumentWindow

        Public Event WindowActivate As EApplication_WindowActivateEventHandler
        Public Event WindowSelectionChange As EApplication_WindowSelectionChangeEventHandler
        Public Event SlideShowBegin As EApplication_SlideShowBeginEventHandler
        Public Event SlideShowEnd As EApplication_SlideShowEndEventHandler
        Public Event PresentationPrint As EApplication_PresentationPrintEventHandler
        Public Event PresentationClose As EApplication_PresentationCloseEventHandler

        Public Sub New()
            Presentations = New Presentations(Me)
            CommandBars = New CommandBars(Me)
            Current = Me
        End Sub

        Public ReadOnly Property ActiveWindow() As DocumentWindow
            Get
                Return activeWindowField
            End Get
        End Property

        Public ReadOnly Property ActivePresentation() As Presentation
            Get
                If activeWindowField Is Nothing Then Throw New InvalidOperationException("No active presentation.")
                Return activeWindowField.Presentation
            End Get
        End Property

        ''' <summary>Runs a macro of an open presentation; the add-in's presentations hold none here.</summary>
        Public Function Run(ByVal MacroName As String, ParamArray safeArrayOfParams() As Object) As Object
            ' The macro name and arguments are ignored and nothing is run, so every call returns
            ' Nothing; in PowerPoint, Run executes the named macro and returns its result.
            Return Nothing
        End Function

        Friend Sub OpenWindow(ByVal pres As Presentation)
            Dim window As New DocumentWindow(Me, pres)
            Windows.List.Add(window)
            ActivateWindow(window)
        End Sub

        Friend Sub ActivateWindow(ByVal window As DocumentWindow)
            activeWindowField = window
            RaiseEvent WindowActivate(window.Presentation, window)
        End Sub

        Friend Sub RaiseSelectionChange(ByVal sel As Selection)
            RaiseEvent WindowSelectionChange(sel)
        End Sub

        Friend Sub ClosePresentation(ByVal pres As Presentation)
            RaiseEvent PresentationClose(pres)
            Presentations.List.Remove(pres)
            Windows.List.RemoveAll(Function(w) w.Presentation Is pres)
            If activeWindowField IsNot Nothing AndAlso activeWindowField.Presentation Is pres Then
                activeWindowField = Nothing
                If Windows.Count > 0 Then ActivateWindow(Windows(Windows.Count))
            End If
        End Sub

        ''' <summary>The host menu's Start and End slide show and Print.</summary>
        Public Sub StartSlideShow()
            RaiseEvent SlideShowBegin(New SlideShowWindow(ActivePresentation))
        End Sub

        Public Sub EndSlideShow()
            RaiseEvent SlideShowEnd(ActivePresentation)
        End Sub

        Public Sub PrintActivePresentation()
            RaiseEvent PresentationPrint(ActivePresentation)
        End Sub
    End Class

End Namespace

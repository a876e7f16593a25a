Imports Lang = Microsoft.Office.Core.MsoLanguageID

''' <summary>Special shapes, labels, guide lines, shape finder, harvey balls, dock, apply, adjust, text formatter, languages.</summary>
Public Class ShapeJobsTests
    Private Shared Function Blank() As PowerPoint.Slide
        ' Every test in this class works on the slide that LayoutJobsTests.SlideOn returns.
        Return LayoutJobsTests.SlideOn(14)
    End Function

    Private Shared Function Enabled(ByVal id As String) As Boolean
        ' Asks the ribbon session for a control's getEnabled callback and converts the answer to
        ' Boolean.
        Return CBool(Host.Session.Get(id, "getEnabled"))
    End Function

    Private Shared ReadOnly Property Standards() As PowerPoint.Presentation
        Get
            ' The add-in's standards presentation holds the model shapes, found by their "name"
            ' tag, that the insert buttons copy from.
            Return Host.AddIn.standardPresentation
        End Get
    End Property

    ''' <summary>Clicks each id twice, the copy moved between: one shape, back at the standards' place.</summary>
    Private Shared Sub InsertsFromStandards(ByVal standardsSlide As Integer, ByVal ids As String())
        Dim slide As PowerPoint.Slide = Blank()
        For Each id As String In ids
            ' The model is the shape on the given standards slide whose name tag equals the button
            ' id.
            Dim model As PowerPoint.Shape = LayoutJobsTests.Tagged(Standards.Slides(standardsSlide), id)
            Host.Session.Click(id)
            Dim copy As PowerPoint.Shape = LayoutJobsTests.Tagged(slide, id)
            ' The first click inserts a copy carrying the model's text.
            Assert.Equal(model.TextFrame.TextRange.Text, copy.TextFrame.TextRange.Text)
            ' The copy is moved and resized so that the second click has something to undo: it
            ' must put the copy back at the model's left and width rather than add a second shape,
            ' as the Single check confirms.
            copy.Left = 1 : copy.Width = 2
            Host.Session.Click(id)
            Assert.Equal({model.Left, model.Width}, {copy.Left, copy.Width})
            Assert.Single(slide.Shapes.Cast(Of PowerPoint.Shape).Where(Function(s) s.Tags("name") = id))
        Next
    End Sub

    <Fact>
    Public Sub SpecialShapesComeFromStandardsSlide1()
        InsertsFromStandards(1, {"takeAwayBox", "legend", "footnote", "reference"})
    End Sub

    <Fact>
    Public Sub LabelsComeFromStandardsSlide9()
        InsertsFromStandards(9, {"chapter", "subChapter", "draft", "confidential", "sample", "backup"})
    End Sub

    <Fact>
    Public Sub GuideLinesShowAndHideOnEveryLayout()
        Dim pres As PowerPoint.Presentation = Host.NewPresentation()
        ' The toggle starts unpressed in a new presentation.
        Assert.False(CBool(Host.Session.Get("guideLines", "getPressed")))
        Host.Session.Click("guideLines")
        ' Each custom layout of the master carries a shape tagged guideLines; one click makes all
        ' of them visible, and guideLinesD reports pressed as well.
        Dim guides = pres.SlideMaster.CustomLayouts.Cast(Of PowerPoint.CustomLayout).Select(Function(l) LayoutJobsTests.Tagged(l, "guideLines")).ToList()
        Assert.All(guides, Sub(g) Assert.Equal(Office.MsoTriState.msoTrue, g.Visible))
        Assert.True(CBool(Host.Session.Get("guideLinesD", "getPressed")))
        ' The first guide is moved so the test can show that hiding through guideLinesD also puts
        ' it back at left 0.
        guides(0).Left = 50
        Host.Session.Click("guideLinesD")
        Assert.All(guides, Sub(g) Assert.Equal(Office.MsoTriState.msoFalse, g.Visible))
        Assert.Equal(0, guides(0).Left)
    End Sub

    <Fact>
    Public Sub SlideShowAndPrintHideTheMastersGuideLines()
        Dim pres As PowerPoint.Presentation = Host.NewPresentation()
        ' A full-size rectangle on the master, tagged guideLines, is what the show and print
        ' events act on.
        Dim guide As PowerPoint.Shape = pres.SlideMaster.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRectangle, 0, 0, 720, 540)
        guide.Tags.Add("name", "guideLines")
        Dim app As PowerPoint.Application = Host.Session.Application
        ' Starting a show hides the guide, ending it shows the guide again, and printing hides it
        ' once more; the state after printing is left as is.
        app.StartSlideShow()
        Assert.Equal(Office.MsoTriState.msoFalse, guide.Visible)
        app.EndSlideShow()
        Assert.Equal(Office.MsoTriState.msoTrue, guide.Visible)
        app.PrintActivePresentation()
        Assert.Equal(Office.MsoTriState.msoFalse, guide.Visible)
    End Sub

    <Fact>
    Public Sub ShapeFinderSelectsShapesOfTheSameKind()
        Dim slide As PowerPoint.Slide = Blank()
        ' Two ovals of different sizes and a rectangle: with the first oval selected, the finder
        ' selects both ovals in shape order, so the match goes by autoshape type and not by size.
        Dim a = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeOval, 0, 0, 10, 10)
        slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRectangle, 20, 0, 10, 10)
        Dim c = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeOval, 40, 0, 30, 30)
        a.Select()
        Host.Session.Click("shapeFinder")
        Assert.Equal({a.Name, c.Name}, Host.Session.Application.ActiveWindow.Selection.ShapeRange.Cast(Of PowerPoint.Shape).Select(Function(s) s.Name).ToArray())
    End Sub

    <Fact>
    Public Sub HarveyBallsStepUpAndDownInPlace()
        Dim slide As PowerPoint.Slide = Blank()
        ' The harvey3 model is copied from standards slide 10 and pasted, then placed at left 100
        ' and width 80 so that the replacements can be checked for keeping that place.
        LayoutJobsTests.Tagged(Standards.Slides(10), "harvey3").Copy()
        Dim ball As PowerPoint.ShapeRange = slide.Shapes.Paste()
        ball.Left = 100 : ball.Width = 80
        ball.Select()
        Host.Session.Click("harveyPlus")
        Dim selected As PowerPoint.ShapeRange = Host.Session.Application.ActiveWindow.Selection.ShapeRange
        ' harveyPlus swaps the shape for harvey4 at the same left and width and leaves the new
        ' shape selected.
        Assert.Equal({"harvey4", "100", "80"}, {selected.Tags("name"), CStr(selected.Left), CStr(selected.Width)})
        Host.Session.Click("harveyMinusD")
        ' Two steps down from harvey4: harveyMinusD gives harvey3, then harveyMinus gives harvey2.
        Host.Session.Click("harveyMinus")
        Assert.Equal("harvey2", Host.Session.Application.ActiveWindow.Selection.ShapeRange.Tags("name"))
        ' Only one harvey shape remains on the slide, and the standards model is still visible
        ' after being copied from.
        Assert.Single(slide.Shapes.Cast(Of PowerPoint.Shape).Where(Function(s) s.Tags("name").StartsWith("harvey")))
        Assert.Equal(Office.MsoTriState.msoTrue, LayoutJobsTests.Tagged(Standards.Slides(10), "harvey3").Visible)
    End Sub

    <Fact>
    Public Sub DocksPlaceShapesAgainstTheFirst()
        Dim slide As PowerPoint.Slide = Blank()
        ' The first shape is at 100,100 and measures 80x40; the other measures 20x10 and is the
        ' one that moves.
        Dim first = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRectangle, 100, 100, 80, 40)
        Dim other = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRectangle, 300, 300, 20, 10)
        slide.Shapes.Range({1, 2}).Select()
        Host.Session.Click("dockLeft")
        ' The other shape's right edge meets the first shape's left edge: 100 - 20 = 80.
        Assert.Equal(80, other.Left)
        Host.Session.Click("dockRight")
        ' The other shape's left edge meets the first shape's right edge: 100 + 80 = 180.
        Assert.Equal(180, other.Left)
        Host.Session.Click("dockTopD")
        ' The other shape's bottom meets the first shape's top: 100 - 10 = 90; dockBottom then
        ' gives 100 + 40 = 140.
        Assert.Equal(90, other.Top)
        Host.Session.Click("dockBottom")
        Assert.Equal(140, other.Top)
        ' The first shape is the anchor and never moves.
        Assert.Equal({100.0F, 100.0F}, {first.Left, first.Top})
    End Sub

    <Fact>
    Public Sub AppliesSizeShapesLikeTheFirst()
        Dim slide As PowerPoint.Slide = Blank()
        ' The first added shape, 80x40, is the reference. Range({1, 2}) selects it with b only, so
        ' c stays unchanged until it is selected later.
        slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRectangle, 0, 0, 80, 40)
        Dim b = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRectangle, 0, 0, 20, 10)
        Dim c = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRectangle, 0, 0, 30, 15)
        slide.Shapes.Range({1, 2}).Select()
        Host.Session.Click("applyWidth")
        ' applyWidth copies only the width; b keeps its height of 10 until applyHeight.
        Assert.Equal({80.0F, 10.0F}, {b.Width, b.Height})
        Host.Session.Click("applyHeight")
        Assert.Equal(40, b.Height)
        slide.Shapes.Range({1, 3}).Select()
        Host.Session.Click("applyBothD")
        Assert.Equal({80.0F, 40.0F}, {c.Width, c.Height})
    End Sub

    <Fact>
    Public Sub AdjustArrowCyclesThePointAngle()
        Dim slide As PowerPoint.Slide = Blank()
        Dim arrow = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRightArrow, 0, 0, 200, 50)
        Dim chevron = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeChevron, 0, 100, 50, 100)
        Dim striped = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeStripedRightArrow, 0, 200, 200, 50)
        slide.Shapes.Range({1, 2, 3}).Select()
        Dim ribbon As FenneRix.ribbonQS2007 = Host.AddIn.myRibbon
        ' The ribbon's current angle entry times pi/360 gives half the angle in radians; an entry
        ' of 90 gives 45 degrees, tan 1, and an arrow adjustment of 0.5.
        Dim angle As Double = CDbl(ribbon.angles(ribbon.counterForArrows)) * Math.PI / 360
        ' The supertip shows the current angle in parentheses.
        Assert.Contains("(" & ribbon.angles(ribbon.counterForArrows) & " ", CStr(Host.Session.Get("adjustArrow", "getSupertip")))
        Dim asked As New List(Of String)
        ' Records which control ids the click invalidates, so the test can check that both the
        ' button and its D variant are refreshed in that order.
        Dim note As PowerPointStandIn.RibbonUI.InvalidatedEventHandler = Sub(id) asked.Add(id)
        AddHandler Host.Session.RibbonUI.Invalidated, note
        Host.Session.Click("adjustArrow")
        RemoveHandler Host.Session.RibbonUI.Invalidated, note
        Assert.Equal({"adjustArrow", "adjustArrowD"}, asked.ToArray())
        ' The plain and striped arrows both get 0.5 divided by the tangent of half the angle as
        ' their second adjustment, and the arrow's first adjustment becomes 0.5.
        Assert.Equal(0.5 / Math.Tan(angle), arrow.Adjustments(2), 4)
        Assert.Equal(0.5 / Math.Tan(angle), striped.Adjustments(2), 4)
        Assert.Equal(0.5F, arrow.Adjustments(1))
        ' The chevron, 50 wide and 100 high, gets 100 / (2 * 50 * tan); with the 90 example this
        ' is 1.
        Assert.Equal(100 / (2 * 50 * Math.Tan(angle)), chevron.Adjustments(1), 4)
        ' The click advances counterForArrows, so the angle it now points at differs from the one
        ' just applied.
        Assert.NotEqual(angle, CDbl(ribbon.angles(ribbon.counterForArrows)) * Math.PI / 360)
    End Sub

    <Fact>
    Public Sub AdjustCornerCyclesTheRounding()
        Dim slide As PowerPoint.Slide = Blank()
        Dim rounded = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRoundedRectangle, 0, 0, 100, 50)
        Dim snip = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeSnip2DiagRectangle, 0, 100, 100, 50)
        slide.Shapes.Range({1, 2}).Select()
        ' The counter is read before the click because the click both uses it and advances it.
        Dim counter As Integer = Host.AddIn.myRibbon.counterForCorners
        Host.Session.Click("adjustCornerD")
        ' Both shapes get counter * 0.1 as their adjustments (for example, counter 3 gives 0.3),
        ' and the rounded rectangle keeps its single adjustment.
        Assert.Equal(CSng(counter * 0.1), rounded.Adjustments(1), 4)
        Assert.Equal(1, rounded.Adjustments.Count)
        Assert.Equal({CSng(counter * 0.1), CSng(counter * 0.1)}, {snip.Adjustments(1), snip.Adjustments(2)})
        ' The counter steps by one and wraps to 0 once it is above 5: 3 becomes 4, and 6 becomes
        ' 0.
        Assert.Equal(If(counter > 5, 0, counter + 1), Host.AddIn.myRibbon.counterForCorners)
    End Sub

    <Fact>
    Public Sub TextFormatterAppliesTheMastersBodyStyle()
        Dim slide As PowerPoint.Slide = Blank()
        Dim box = slide.Shapes.AddTextbox(1, 0, 0, 200, 50)
        ' vbCr splits the text box into two paragraphs.
        box.TextFrame.TextRange.Text = "Erste Zeile" & vbCr & "zweite Zeile"
        Dim shape = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRectangle, 0, 100, 200, 50)
        shape.TextFrame.TextRange.Text = "More text"
        ' A text box and a rectangle together are of mixed type: each is formatted by its own type.
        slide.Shapes.Range({box.Name, shape.Name}).Select()
        Host.Session.Click("textFormatter")
        ' The first click on the mixed selection sets the master's body font on both shapes.
        Assert.Equal({"Verdana", "Verdana"}, {box.TextFrame.TextRange.Font.Name, shape.TextFrame.TextRange.Font.Name})
        ' Each paragraph but the last holds its paragraph mark, so the whole text takes one font.
        With box.TextFrame.TextRange.Font
            ' Font, size and bold are spoiled so that the second click has to reset each of them.
            .Name = "Comic Sans MS" : .Size = 33 : .Bold = Office.MsoTriState.msoTrue
        End With
        box.Select()
        Host.Session.Click("textFormatter")
        Dim style As PowerPoint.TextStyle = slide.Design.SlideMaster.TextStyles(PowerPoint.PpTextStyleType.ppBodyStyle)
        ' The text box gets the body font at size 20, left margin 5, top margin 2 and vertical
        ' anchor value 3.
        Assert.Equal({"Verdana", "20", "5", "2", "3"}, {box.TextFrame.TextRange.Font.Name, CStr(box.TextFrame.TextRange.Font.Size), CStr(box.TextFrame.MarginLeft), CStr(box.TextFrame.MarginTop), CStr(box.TextFrame.VerticalAnchor)})
        Assert.Equal(style.Levels(1).ParagraphFormat.SpaceBefore, box.TextFrame.TextRange.ParagraphFormat.SpaceBefore)
        Assert.Equal(Office.MsoTriState.msoFalse, box.TextFrame.TextRange.Font.Bold)
        shape.TextFrame.TextRange.Font.Name = "Arial"
        ' Only four characters of the rectangle's text are selected, yet textFormatterD sets the
        ' font on all of its text.
        shape.TextFrame.TextRange.Characters(1, 4).Select()
        Host.Session.Click("textFormatterD")
        Assert.Equal("Verdana", shape.TextFrame.TextRange.Font.Name)
    End Sub

    <Fact>
    Public Sub PresentationLanguageSetsAllText()
        Dim slide As PowerPoint.Slide = Blank()
        Dim pres As PowerPoint.Presentation = slide.Parent
        slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRectangle, 0, 0, 10, 10)
        ' plFr sets the presentation's default language and the text on slides, on notes pages and
        ' in the master's layouts, as the three sampled shapes show.
        Host.Session.Click("plFr")
        Assert.Equal(Lang.msoLanguageIDFrench, pres.DefaultLanguageID)
        Assert.Equal(Lang.msoLanguageIDFrench, slide.Shapes(1).TextFrame.TextRange.LanguageID)
        Assert.Equal(Lang.msoLanguageIDFrench, slide.NotesPage.Shapes(1).TextFrame.TextRange.LanguageID)
        Assert.Equal(Lang.msoLanguageIDFrench, pres.SlideMaster.CustomLayouts(4).Shapes(2).TextFrame.TextRange.LanguageID)
    End Sub

    <Fact>
    Public Sub SlideLanguageSetsTheCurrentSlide()
        Dim slide As PowerPoint.Slide = Blank()
        Dim pres As PowerPoint.Presentation = slide.Parent
        ' A second slide on layout 4 keeps English US, which shows that slAt reaches only the
        ' current slide and leaves the default language alone.
        Dim other As PowerPoint.Slide = pres.Slides.AddSlide(2, pres.SlideMaster.CustomLayouts(4))
        slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRectangle, 0, 0, 10, 10)
        Host.Session.Click("slAt")
        Assert.Equal(Lang.msoLanguageIDGermanAustria, slide.Shapes(1).TextFrame.TextRange.LanguageID)
        Assert.Equal(Lang.msoLanguageIDEnglishUS, other.Shapes(1).TextFrame.TextRange.LanguageID)
        Assert.Equal(Lang.msoLanguageIDEnglishUS, pres.DefaultLanguageID)
        ' With both slides selected in the slide range, slCh sets both of them.
        pres.Slides.Range({1, 2}).Select()
        Host.Session.Click("slCh")
        Assert.Equal({Lang.msoLanguageIDSwissGerman, Lang.msoLanguageIDSwissGerman}, {slide, other}.Select(Function(s) s.Shapes(1).TextFrame.TextRange.LanguageID).ToArray())
    End Sub

    <Fact>
    Public Sub SelectionLanguageSetsTheSelectionAndGroups()
        Dim slide As PowerPoint.Slide = Blank()
        Dim a = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRectangle, 0, 0, 10, 10)
        Dim b = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRectangle, 0, 0, 10, 10)
        Dim c = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRectangle, 0, 0, 10, 10)
        ' After grouping b and c, shape index 2 is the group, so selecting it and clicking lUk
        ' changes both members while a keeps English US.
        Dim group As PowerPoint.Shape = slide.Shapes.Range({2, 3}).Group()
        slide.Shapes.Range({2}).Select()
        Host.Session.Click("lUk")
        Assert.Equal({Lang.msoLanguageIDEnglishUS, Lang.msoLanguageIDEnglishUK, Lang.msoLanguageIDEnglishUK}, {a, b, c}.Select(Function(s) s.TextFrame.TextRange.LanguageID).ToArray())
        a.TextFrame.TextRange.Text = "Hallo Welt"
        ' With only "Hallo" selected, lAt changes those five characters, and the text from
        ' character 6 on keeps English US.
        a.TextFrame.TextRange.Characters(1, 5).Select()
        Host.Session.Click("lAt")
        Assert.Equal({Lang.msoLanguageIDGermanAustria, Lang.msoLanguageIDEnglishUS}, {a.TextFrame.TextRange.Characters(1, 5).LanguageID, a.TextFrame.TextRange.Characters(6).LanguageID})
    End Sub

    <Fact>
    Public Sub GetEnabledFollowsTheSelection()
        Dim slide As PowerPoint.Slide = Blank()
        Dim arrow = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeUpArrow, 0, 0, 10, 10)
        slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeRoundedRectangle, 0, 0, 10, 10)
        Dim ball = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeOval, 0, 0, 10, 10)
        ball.Tags.Add("name", "harvey5")
        Dim ids As String() = {"dockLeft", "applyBothD", "shapeFinder", "harveyPlus", "adjustArrow", "adjustCornerD", "textFormatter", "lFr"}
        ' Re-reads every id's enabled state each time the selection changes.
        Dim states = Function() ids.Select(Function(id) Enabled(id)).ToArray()
        Host.Session.Application.ActiveWindow.Selection.Unselect()
        Assert.Equal({False, False, False, False, False, False, False, False}, states())
        arrow.Select()
        ' A single arrow enables the finder, adjustArrow, the text formatter and lFr; dock and
        ' apply stay off with only one shape, and the harvey and corner buttons stay off for this
        ' shape.
        Assert.Equal({False, False, True, False, True, False, True, True}, states())
        slide.Shapes.Range({1, 2}).Select()
        ' With two shapes selected (the arrow and the rounded rectangle), dock, apply and both
        ' adjust buttons turn on, while the finder turns off.
        Assert.Equal({True, True, False, False, True, True, True, True}, states())
        ball.Select()
        ' A single oval tagged harvey5 enables harveyPlus and the finder but neither adjust
        ' button.
        Assert.Equal({False, False, True, True, False, False, True, True}, states())
        Dim tagged = slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeOval, 0, 0, 10, 10)
        tagged.Tags.Add("name", "hat")
        tagged.Select()
        ' A name tag that is not a harvey name leaves harveyMinusD disabled.
        Assert.False(Enabled("harveyMinusD"))
    End Sub
End Class

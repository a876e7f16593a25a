''' <summary>New presentation, design, reset/clear jobs, title, subtitle, full, half and quarter pages.</summary>
Public Class LayoutJobsTests
    ''' <summary>
    ''' Both constants are indexes into the template's CustomLayouts.
    ''' </summary>
    Private Const TitleAndContent As Integer = 4
    Private Const Blank As Integer = 14

    ''' <summary>A presentation of PowerPoint's own design with one slide.</summary>
    Friend Shared Function OtherDesignPres() As PowerPoint.Presentation
        ' The answer cancels any dialog the add-in shows when a presentation is created.
        Using New DialogAnswer(DialogResult.Cancel)
            Dim pres As PowerPoint.Presentation = Host.Session.Application.Presentations.Add()
            ' The slide uses the first layout of PowerPoint's default design.
            pres.Slides.AddSlide(1, pres.SlideMaster.CustomLayouts(1))
            Return pres
        End Using
    End Function

    ''' <summary>A new presentation from the template, its slide on layout index.</summary>
    Friend Shared Function SlideOn(ByVal index As Integer) As PowerPoint.Slide
        Dim pres As PowerPoint.Presentation = Host.NewPresentation()
        Dim slide As PowerPoint.Slide = pres.Slides.AddSlide(1, pres.SlideMaster.CustomLayouts(index))
        ' After the new slide is inserted at 1, the template's own slide is at 2, and deleting it
        ' leaves only the new slide.
        pres.Slides(2).Delete()
        Return slide
    End Function

    Friend Shared Function Tagged(ByVal holder As PowerPoint.IShapeHolder, ByVal tag As String) As PowerPoint.Shape
        ' FirstOrDefault gives Nothing when no shape has the tag, which the tests check with
        ' Assert.Null.
        Return holder.Shapes.Cast(Of PowerPoint.Shape).FirstOrDefault(Function(s) s.Tags("name") = tag)
    End Function

    Private Shared Function AddInLayouts(ByVal pres As PowerPoint.Presentation) As List(Of String)
        ' Layouts made by the add-in are named "Layout 1" and so on, so this prefix picks them
        ' out.
        Return pres.SlideMaster.CustomLayouts.Cast(Of PowerPoint.CustomLayout).Select(Function(l) l.Name).Where(Function(n) n.StartsWith("Layout")).ToList()
    End Function

    <Fact>
    Public Sub NewPresIsTheTemplateWithNumbersAndNoGuideLines()
        Dim pres As PowerPoint.Presentation = Host.NewPresentation()
        Assert.Equal("FenneRix", pres.SlideMaster.Design.Name)
        Assert.Equal(1, pres.Slides.Count)
        Assert.Equal("Title Slide", pres.Slides(1).CustomLayout.Name)
        Assert.Equal(Office.MsoTriState.msoTrue, pres.SlideMaster.HeadersFooters.SlideNumber.Visible)
        Assert.Equal(Office.MsoTriState.msoTrue, pres.SlideMaster.CustomLayouts(2).HeadersFooters.SlideNumber.Visible)
        ' Slide numbers are on for the master and layouts but hidden on the title slide.
        Assert.Equal(Office.MsoTriState.msoFalse, pres.SlideMaster.HeadersFooters.DisplayOnTitleSlide)
        Assert.Null(Tagged(pres.SlideMaster, "guideLines"))
        ' Assert.Same shows that the window shows this very slide object.
        Assert.Same(pres.Slides(1), Host.Session.Application.ActiveWindow.View.Slide)
    End Sub

    <Fact>
    Public Sub DesignAppliesTheTemplateAndKeepsOnlyItsDesign()
        Dim pres As PowerPoint.Presentation = OtherDesignPres()
        Host.Session.Click("design")
        Assert.Equal("FenneRix", pres.SlideMaster.Design.Name)
        ' The existing slide 1 shows no number, while the Title and Content layout has numbers on.
        Assert.Equal(Office.MsoTriState.msoFalse, pres.Slides(1).HeadersFooters.SlideNumber.Visible)
        Assert.Equal(Office.MsoTriState.msoTrue, pres.SlideMaster.CustomLayouts(TitleAndContent).HeadersFooters.SlideNumber.Visible)
        ' An extra design is marked preserved, so only the add-in's job can remove it.
        pres.Designs.Add("Other").Preserved = Office.MsoTriState.msoTrue
        Host.Session.Click("designQS")
        ' designQS removes the extra design and leaves only FenneRix.
        Assert.Equal({"FenneRix"}, pres.Designs.Cast(Of PowerPoint.Design).Select(Function(d) d.Name).ToArray())
    End Sub

    <Fact>
    Public Sub ResetLayoutsPutsPlaceholdersBackOnlyAfterYes()
        Dim slide As PowerPoint.Slide = SlideOn(TitleAndContent)
        Dim title As PowerPoint.Shape = slide.Shapes.Title
        title.Top = 300
        Using answer As New DialogAnswer(DialogResult.No)
            Host.Session.Click("resetLayouts")
            ' Answering No to the single question must leave the moved title where it is.
            Assert.Single(answer.Seen)
        End Using
        Assert.Equal(300, title.Top)
        Using New DialogAnswer(DialogResult.Yes)
            Host.Session.Click("resetLayouts")
        End Using
        ' After Yes, the title is back at the Top of its layout's placeholder.
        Assert.Equal(slide.CustomLayout.Shapes.Title.Top, title.Top)
        Assert.Equal(PowerPoint.PpViewType.ppViewNormal, Host.Session.Application.ActiveWindow.ViewType)
    End Sub

    <Fact>
    Public Sub ClearAnimationsEmptiesSlideLayoutAndMasterSequences()
        Dim slide As PowerPoint.Slide = SlideOn(TitleAndContent)
        Dim master As PowerPoint.Master = slide.Design.SlideMaster
        For Each holder As PowerPoint.SlideBase In {CType(slide, PowerPoint.SlideBase), slide.CustomLayout, master}
            ' The slide, its layout and the master each get two main-sequence effects and one
            ' interactive sequence.
            holder.TimeLine.MainSequence.AddEffect(holder.Shapes(1), 0)
            holder.TimeLine.MainSequence.AddEffect(holder.Shapes(1), 0)
            holder.TimeLine.InteractiveSequences.Add().AddEffect(holder.Shapes(1), 0)
        Next
        Using New DialogAnswer(DialogResult.Yes)
            Host.Session.Click("clearAnimations")
        End Using
        For Each holder As PowerPoint.SlideBase In {CType(slide, PowerPoint.SlideBase), slide.CustomLayout, master}
            Assert.Equal(0, holder.TimeLine.MainSequence.Count)
            ' The interactive sequence still exists but is empty.
            Assert.Equal(0, holder.TimeLine.InteractiveSequences(1).Count)
        Next
    End Sub

    <Fact>
    Public Sub ClearNotesDeletesNotesText()
        Dim slide As PowerPoint.Slide = SlideOn(TitleAndContent)
        slide.NotesPage.Shapes(1).TextFrame.TextRange.Text = "say this"
        Using answer As New DialogAnswer(DialogResult.Yes)
            Host.Session.Click("clearNotes")
            Assert.Contains(FenneRix.My.Resources.msgRemoveAllNotes, answer.Seen.Single())
        End Using
        Assert.Equal("", slide.NotesPage.Shapes(1).TextFrame.TextRange.Text)
        ' Only the text is removed; the notes placeholder stays.
        Assert.Equal(1, slide.NotesPage.Shapes.Count)
    End Sub

    <Fact>
    Public Sub TitleAddsTheMastersTitleToTheLayoutAndSlide()
        Dim slide As PowerPoint.Slide = SlideOn(Blank)
        Host.Session.Click("title")
        ' The slide keeps the Blank layout, which now has a title placed like the master's Title
        ' shape.
        Assert.Equal("Blank", slide.CustomLayout.Name)
        Assert.Equal(Office.MsoTriState.msoTrue, slide.CustomLayout.Shapes.HasTitle)
        Assert.Equal(slide.Design.SlideMaster.Shapes("Title").Top, slide.Shapes.Title.Top)
    End Sub

    <Fact>
    Public Sub SubTitleMakesATaggedLayoutOnce()
        Dim slide As PowerPoint.Slide = SlideOn(TitleAndContent)
        Dim pres As PowerPoint.Presentation = slide.Parent
        Host.Session.Click("subTitle")
        Assert.Equal("Layout 1", slide.CustomLayout.Name)
        Assert.NotNull(Tagged(slide.CustomLayout, "subTitle"))
        Assert.NotNull(Tagged(slide, "subTitle"))
        ' A second click reuses the tagged layout, so there is still only "Layout 1".
        Host.Session.Click("subTitle")
        Assert.Equal({"Layout 1"}, AddInLayouts(pres).ToArray())
    End Sub

    <Fact>
    Public Sub FullPageTakesTheSubtitleLayoutAndDropsUnusedOnes()
        Dim slide As PowerPoint.Slide = SlideOn(TitleAndContent)
        Host.Session.Click("subTitle")
        Host.Session.Click("fullPage")
        Assert.Equal("Title, Subtitle and Content", slide.CustomLayout.Name)
        ' Moving to the built-in layout leaves "Layout 1" unused, so it is dropped.
        Assert.Empty(AddInLayouts(slide.Parent))
    End Sub

    <Fact>
    Public Sub HalfPagesReplaceTheFullBodyAndAddCaptions()
        Dim slide As PowerPoint.Slide = SlideOn(TitleAndContent)
        Host.Session.Click("halfLeftTitleBorder")
        Dim layout As PowerPoint.CustomLayout = slide.CustomLayout
        Assert.Equal("Layout 1", layout.Name)
        Assert.Null(Tagged(layout, "full"))
        Assert.NotNull(Tagged(layout, "captionLeft"))
        Assert.NotNull(Tagged(slide, "halfLeftTitleBorder"))
        ' The right half is added to the same layout instead of a new one.
        Host.Session.Click("halfRightTitleLine")
        Assert.Equal({"Layout 1"}, AddInLayouts(slide.Parent).ToArray())
        For Each tag As String In {"halfLeftTitleBorder", "halfRightTitleLine", "captionRight", "lineRight"}
            Assert.NotNull(Tagged(slide.CustomLayout, tag))
        Next
        ' The right half's shape starts at Left 370.
        Assert.Equal(370, Tagged(slide, "halfRightTitleLine").Left)
    End Sub

    <Fact>
    Public Sub QuarterPagesAddBodyAndCaption()
        Dim slide As PowerPoint.Slide = SlideOn(TitleAndContent)
        Host.Session.Click("quarterCaptionBorderTopLeft")
        Assert.NotNull(Tagged(slide.CustomLayout, "quarterCaptionBorderCaptionTopLeft"))
        Assert.NotNull(Tagged(slide, "quarterCaptionBorderBodyTopLeft"))
        ' The second quarter is also added to "Layout 1".
        Host.Session.Click("quarterNoCaptionNoBorderBottomRight")
        Assert.NotNull(Tagged(slide, "quarterNoCaptionNoBorderBodyBottomRight"))
        Assert.Equal({"Layout 1"}, AddInLayouts(slide.Parent).ToArray())
        Assert.Equal(Office.MsoTriState.msoTrue, slide.HeadersFooters.SlideNumber.Visible)
    End Sub

    <Fact>
    Public Sub AnotherDesignShowsTheDesignWarning()
        Dim pres As PowerPoint.Presentation = OtherDesignPres()
        Dim forms As New List(Of String)
        ' On a slide of another design, each of these buttons shows the designWarning form, which
        ' is answered OK.
        For Each id As String In {"title", "subTitle", "fullPage", "halfLeftTitleLine", "quarterCaptionNoBorderTopRight", "takeAwayBox", "chapter"}
            Using New DialogAnswer(Function(f)
                                       forms.Add(id & ":" & f.GetType().Name)
                                       Return DialogResult.OK
                                   End Function)
                Host.Session.Click(id)
            End Using
        Next
        Assert.Equal({"title", "subTitle", "fullPage", "halfLeftTitleLine", "quarterCaptionNoBorderTopRight", "takeAwayBox", "chapter"}.Select(Function(i) i & ":designWarning").ToArray(), forms.ToArray())
    End Sub
End Class

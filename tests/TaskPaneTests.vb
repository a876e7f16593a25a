Imports Microsoft.Office.Core

''' <summary>The four task-pane toggles: each shows and hides its pane, whose action changes the current slide.</summary>
Public Class TaskPaneTests

    ''' <summary>The visible pane of that control type, as the host docks it.</summary>
    Private Shared Function Pane(Of T As UserControl)() As T
        ' Last rather than Single picks the most recently added visible pane of type T if several
        ' are in the collection; if none is visible, Last throws and the test fails there.
        Return CType(Host.Session.Factory.TaskPanes.Panes.Last(Function(p) p.Visible AndAlso TypeOf p.Control Is T).Control, T)
    End Function

    ''' <summary>A user's click on a control (a check box toggles).</summary>
    Private Shared Sub Press(ByVal c As Control)
        ' OnClick is Protected, so it is reached through reflection; Invoke dispatches virtually,
        ' so a CheckBox or Button override runs just as on a real click.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Slide 1 of a new presentation; the first window activation's dialogs are closed.</summary>
    Private Shared Function NewSlide() As PowerPoint.Slide
        ' PowerPoint's Slides collection is one-based, so index 1 is the first slide.
        Return Host.NewPresentation().Slides(1)
    End Function

    Private Shared Function Pressed(ByVal id As String) As Boolean
        ' The ribbon's getPressed callback result for that control id, converted to Boolean.
        Return CBool(Host.Session.Get(id, "getPressed"))
    End Function

    <Fact>
    Public Sub ChartsPaneInsertsTheChartsOfTheChosenSlide()
        Dim slide As PowerPoint.Slide = NewSlide()
        ' The count is kept so the test can check that Insert adds exactly one shape and that a
        ' refused Insert adds none.
        Dim before As Integer = slide.Shapes.Count
        Host.Session.Click("charts")
        Assert.True(Pressed("charts"))
        Dim charts = Pane(Of taskPaneCharts)()
        Assert.Equal({"Balken", "Kreise"}, charts.treeCategories.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Press(charts.btnInsert)
        Assert.Equal(before + 1, slide.Shapes.Count)
        ' A newly inserted shape goes to the end of the Shapes collection, so index Count is the
        ' chart just added.
        Assert.Equal(MsoTriState.msoTrue, slide.Shapes(slide.Shapes.Count).HasChart)
        ' With a chart selected, Insert refuses.
        slide.Shapes.Range({slide.Shapes.Count}).Select()
        ' Every dialog shown inside this block is answered with OK, and its text is recorded in
        ' Seen so the refusal message can be checked.
        Using answer As New DialogAnswer(DialogResult.OK)
            Press(charts.btnInsert)
            ' The joined dialog texts are the failure message, so a wrong dialog shows up in the
            ' test output.
            Assert.True(answer.Seen.Any(Function(s) s.Contains(FenneRix.My.Resources.msgChartSelected)), String.Join("|", answer.Seen))
        End Using
        ' An unchanged count, still before + 1, shows that the refused Insert placed nothing.
        Assert.Equal(before + 1, slide.Shapes.Count)
        Host.Session.Click("charts")
        Assert.False(Pressed("charts"))
        Assert.False(Host.AddIn.ctpCharts.Visible)
    End Sub

    <Fact>
    Public Sub SymbolButtonInsertsItsSymbolIntoTheSelectedText()
        Dim slide As PowerPoint.Slide = NewSlide()
        Dim box As PowerPoint.Shape = slide.Shapes.AddTextbox(1, 100, 100, 200, 50)
        box.TextFrame.TextRange.Text = "x + y = z"
        box.Select()
        Host.Session.Click("symbolsD")
        Assert.True(Pressed("symbols"))
        Dim symbols = Pane(Of taskPaneSymbols)()
        ' With the whole shape selected the symbol buttons stay disabled; they are enabled only
        ' once a text range inside the box is selected.
        Assert.False(symbols.ButtonG1.Enabled)
        box.TextFrame.TextRange.Characters(1, 1).Select()
        Assert.True(symbols.ButtonG1.Enabled)
        ' Each symbol goes behind the one before; a Wingdings 3 arrow gets that font for itself only.
        Press(symbols.ButtonG1)
        Press(symbols.ButtonG2)
        Press(symbols.ButtonA1)
        Assert.Equal("αβ" & symbols.ButtonA1.Text.Substring(0, 1) & " + y = z", box.TextFrame.TextRange.Text)
        ' Characters 1 to 2 (α, β) and the rest of the text stay Arial; only character 3, the
        ' arrow, is set to Wingdings 3.
        Assert.Equal({"Arial", "Wingdings 3", "Arial"}, {box.TextFrame.TextRange.Characters(1, 2).Font.Name, box.TextFrame.TextRange.Characters(3, 1).Font.Name, box.TextFrame.TextRange.Characters(4).Font.Name})
        Host.Session.Click("symbols")
        Assert.False(Pressed("symbolsD"))
    End Sub

    <Fact>
    Public Sub DuplicatePanePlacesCopiesRightAndBelowWithTheGap()
        Dim slide As PowerPoint.Slide = NewSlide()
        Dim shape As PowerPoint.Shape = slide.Shapes.AddShape(MsoAutoShapeType.msoShapeOval, 10, 20, 100, 50)
        Dim before As Integer = slide.Shapes.Count
        Host.Session.Click("duplicateShapesD")
        Assert.True(Pressed("duplicateShapes"))
        Dim duplicate = Pane(Of taskPaneDuplicateObjects)()
        ' All four directions are cleared directly, so that Press below turns on exactly right and
        ' bottom, whatever state the pane started in.
        duplicate.chkLeft.Checked = False
        duplicate.chkTop.Checked = False
        duplicate.chkRight.Checked = False
        duplicate.chkBottom.Checked = False
        Press(duplicate.chkRight)
        Press(duplicate.chkBottom)
        ' Two copies in each of the two directions make four new shapes.
        duplicate.nudNumber.Value = 2
        duplicate.nudDistance.Value = 10
        slide.Shapes.Range({shape.Name}).Select()
        Assert.True(duplicate.btnOK.Enabled)
        Press(duplicate.btnOK)
        Dim copies = Enumerable.Range(before + 1, 4).Select(Function(i) slide.Shapes(i)).ToList()
        ' 10 mm in points: 10 × 72 / 25.4 ≈ 28.35.
        Dim gap As Single = 10 * 72 / 25.4F
        ' The copies alternate right, below, right, below; the first right copy sits at 10 + 100 +
        ' 28.35 ≈ 138.35, and the second right copy, two steps of width plus gap, at ≈ 266.7.
        Assert.Equal({10 + 100 + gap, 20}, {copies(0).Left, copies(0).Top}, New Tolerance)
        Assert.Equal({10, 20 + 50 + gap}, {copies(1).Left, copies(1).Top}, New Tolerance)
        Assert.Equal({10 + 2 * (100 + gap), 20}, {copies(2).Left, copies(2).Top}, New Tolerance)
        Assert.Equal({10, 20 + 2 * (50 + gap)}, {copies(3).Left, copies(3).Top}, New Tolerance)
        Assert.All(copies, Sub(c) Assert.Equal(MsoAutoShapeType.msoShapeOval, c.AutoShapeType))
        Host.Session.Click("duplicateShapes")
        Assert.False(Pressed("duplicateShapesD"))
    End Sub

    <Fact>
    Public Sub ArrowsPaneFillsTheSelectedRectangleAndWarnsOtherwise()
        Dim slide As PowerPoint.Slide = NewSlide()
        Dim oval As PowerPoint.Shape = slide.Shapes.AddShape(MsoAutoShapeType.msoShapeOval, 10, 10, 50, 50)
        Dim rect As PowerPoint.Shape = slide.Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 100, 200, 400, 80)
        Host.Session.Click("processArrowsD")
        Assert.True(Pressed("processArrowsD"))
        Dim arrows = Pane(Of taskPaneArrows)()
        oval.Select()
        ' A single oval is not accepted, so the pane warns and Insert is disabled; a mixed
        ' selection of rectangle and oval is refused the same way.
        Assert.True(arrows.lblWarning.Visible)
        Assert.False(arrows.btnInsert.Enabled)
        slide.Shapes.Range({rect.Name, oval.Name}).Select()
        Assert.True(arrows.lblWarning.Visible)
        ' The ribbon button itself is disabled while the selection is invalid, not only the pane's
        ' Insert.
        Assert.False(CBool(Host.Session.Get("processArrowsD", "getEnabled")))
        rect.Select()
        Assert.True(CBool(Host.Session.Get("processArrowsD", "getEnabled")))
        Assert.False(arrows.lblWarning.Visible)
        Assert.True(arrows.btnInsert.Enabled)
        arrows.nudNumber.Value = 3
        arrows.nudDistance.Value = 5
        arrows.nudFontSize.Value = 12
        arrows.nudAngle.Value = 60
        arrows.nudForm.Value = 1
        Dim before As Integer = slide.Shapes.Count
        Press(arrows.btnInsert)
        Assert.Equal(before + 3, slide.Shapes.Count)
        Dim placed = Enumerable.Range(before + 1, 3).Select(Function(i) slide.Shapes(i)).ToList()
        ' 5 mm in points, ≈ 14.17.
        Dim gap As Single = 5 * 72 / 25.4F
        Assert.All(placed, Sub(a)
                               ' Each arrow lies within the rectangle's horizontal span, 100 to
                               ' 100 + 400 = 500, with 0.01 pt of slack for rounding.
                               Assert.InRange(a.Left, 100 - 0.01F, 500 + 0.01F - a.Width)
                               Assert.Equal(200.0F, a.Top)
                               Assert.Equal(80.0F, a.Height)
                               Assert.Equal(12.0F, a.TextFrame.TextRange.Font.Size)
                               ' The first adjustment is expected to equal sin 60° ≈ 0.866 for the
                               ' 60° angle, to three decimals.
                               Assert.Equal(Math.Sqrt(3) / 2, a.Adjustments(1), 3)
                           End Sub)
        Assert.Equal(placed(0).Left + placed(0).Width + gap, placed(1).Left, 2)
        ' The last arrow ends exactly at the rectangle's right edge, 500.
        Assert.Equal(500.0F, placed(2).Left + placed(2).Width, 2)
        ' The first arrow is a pentagon with a flat back; the following ones are chevrons.
        Assert.Equal("msoShapePentagon msoShapeChevron msoShapeChevron", String.Join(" ", placed.Select(Function(a) a.AutoShapeType)))
        Host.Session.Click("processArrowsD")
        Assert.False(Pressed("processArrowsD"))
    End Sub

    <Fact>
    Public Sub PaneClosedByItsOwnBoxUnpressesAndANewWindowGetsThePressedPanes()
        NewSlide()
        Host.Session.Click("duplicateShapes")
        Dim first = Host.AddIn.ctpDuplicateShapes
        ' Opening a new presentation changes the active window; the pane shown before is hidden
        ' and a new instance takes its place while the button stays pressed.
        NewSlide()
        Assert.False(first.Visible)
        Assert.NotSame(first, Host.AddIn.ctpDuplicateShapes)
        Assert.True(Host.AddIn.ctpDuplicateShapes.Visible)
        Assert.True(Pressed("duplicateShapes"))
        ' A second window change rebuilds it again.
        Dim second = Host.AddIn.ctpDuplicateShapes
        NewSlide()
        Assert.NotSame(second, Host.AddIn.ctpDuplicateShapes)
        Assert.True(Host.AddIn.ctpDuplicateShapes.Visible)
        ' The panes it replaced are gone from the collection.
        Assert.Single(Host.Session.Factory.TaskPanes.Panes.Where(Function(p) TypeOf p.Control Is taskPaneDuplicateObjects))
        Assert.True(Pressed("duplicateShapes"))
        ' Closing the pane directly, not through the ribbon, must still clear the button's pressed
        ' state.
        Host.AddIn.ctpDuplicateShapes.Visible = False
        Assert.False(Pressed("duplicateShapes"))
    End Sub

    Private Class Tolerance
        Implements IEqualityComparer(Of Single)
        Public Overloads Function Equals(ByVal x As Single, ByVal y As Single) As Boolean Implements IEqualityComparer(Of Single).Equals
            ' Two positions count as equal when they differ by less than 0.01 pt.
            Return Math.Abs(x - y) < 0.01
        End Function
        Public Overloads Function GetHashCode(ByVal obj As Single) As Integer Implements IEqualityComparer(Of Single).GetHashCode
            ' A constant hash puts every value in one bucket, so Equals alone decides; a tolerant
            ' equality cannot be matched by a value-based hash.
            Return 0
        End Function
    End Class
End Class

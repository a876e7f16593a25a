''' <summary>The agenda button's dialog: agenda and outline created, updated, saved and loaded.</summary>
Public Class AgendaTests

    ''' <summary>Clicks the agenda button; act fills the dialog (message boxes get OK). Returns the texts seen.</summary>
    Private Shared Function WithDialog(ByVal act As Action(Of agendaSlides)) As List(Of String)
        ' The answer callback is called on every timer tick while a modal form is open, so this
        ' flag makes act run only on the first visit to the agenda dialog; later ticks on the same
        ' form return None and leave it alone.
        Dim handled As Boolean = False
        ' An exception thrown inside act happens on a timer tick, outside the test's own call
        ' stack, so it is kept here and rethrown once Click returns.
        Dim failure As Exception = Nothing
        Using answer As New DialogAnswer(Function(f)
                                             Dim dlg As agendaSlides = TryCast(f, agendaSlides)
                                             ' Any other modal form, such as a message box raised
                                             ' by the dialog's handlers, is closed with OK so it
                                             ' cannot block the test.
                                             If dlg Is Nothing Then Return DialogResult.OK
                                             If handled Then Return DialogResult.None
                                             handled = True
                                             Try
                                                 act(dlg)
                                             Catch ex As Exception
                                                 failure = ex
                                             End Try
                                             ' The work is done by the handlers act invoked, so
                                             ' the dialog itself is simply cancelled to close it.
                                             Return DialogResult.Cancel
                                         End Function)
            ' The dialog is modal, so the answer callback runs from the timer during this call,
            ' and handled and failure are set by the time it returns.
            Host.Session.Click("agenda")
            ' Wrapping keeps the original exception and its stack as the inner exception.
            If failure IsNot Nothing Then Throw New Exception("in the dialog", failure)
            ' If handled is still False, no agendaSlides form was shown during the click.
            Assert.True(handled, "the agenda dialog did not open")
            Return answer.Seen
        End Using
    End Function

    ''' <summary>Calls one of the dialog's own (private) handlers, as its controls do.</summary>
    Private Shared Sub Run(ByVal dlg As agendaSlides, ByVal name As String, ParamArray args() As Object)
        ' NonPublic Or Instance finds the form's private instance handlers; a misspelled name
        ' gives Nothing here, and Invoke then fails with a NullReferenceException.
        Dim m As MethodInfo = GetType(agendaSlides).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        ' With no arguments, the call gets the sender and EventArgs pair of an ordinary event
        ' handler. Given arguments are passed as they are: a file path for saveAgenda, or a tree
        ' and TreeViewEventArgs for TreeView2_AfterSelect.
        m.Invoke(dlg, If(args.Length = 0, {dlg, EventArgs.Empty}, args))
    End Sub

    ''' <summary>The texts of the slide's shapes whose "name" tag is that value, in order.</summary>
    Private Shared Function Tagged(ByVal slide As PowerPoint.Slide, ByVal name As String) As String()
        ' Shapes without a "name" tag give an empty tag value and drop out, so only marked agenda
        ' or outline shapes remain, in the order of the slide's Shapes collection.
        Return slide.Shapes.Cast(Of PowerPoint.Shape).Where(Function(s) s.Tags("name") = name).Select(Function(s) s.TextFrame.TextRange.Text).ToArray()
    End Function

    Private Shared Function Items(ByVal tree As TreeView) As String()
        ' Each node's Tag holds fields separated by "&&&"; the first five are joined with "|", so
        ' the Lunch item reads "10:00|10:45|Lunch|Chef|Location".
        Return tree.Nodes.Cast(Of TreeNode).Select(Function(n) String.Join("|", Split(CStr(n.Tag), "&&&").Take(5))).ToArray()
    End Function

    <Fact>
    Public Sub AgendaCreateThenUpdateKeepsUserSlides()
        Dim pres = Host.NewPresentation()
        ' The count is taken before the dialog opens, so the last assert can show that template
        ' presentations opened while building the agenda are closed again.
        Dim open As Integer = Host.Session.Application.Presentations.Count
        WithDialog(Sub(d)
                       ' The sample has two items; a third of 45 minutes goes after them.
                       d.TreeView2.SelectedNode = d.TreeView2.Nodes(1)
                       ' The new node is placed after the selected second node, which makes it the
                       ' third item.
                       Run(d, "btnNewNodeAgenda_Click")
                       d.txtTheme.Text = "Lunch"
                       d.nudDuration.Value = 45
                       Run(d, "btnCreateAgenda_Click")
                   End Sub)
        ' Five slides are the title slide, the overview at 2, and one slide for each of the three
        ' items at 3, 4 and 5.
        Assert.Equal(5, pres.Slides.Count)
        Dim overview = pres.Slides(2)
        Assert.Equal("Agenda", overview.Shapes.Title.TextFrame.TextRange.Text)
        ' The times follow on from each other: 09:00 plus 30 gives 09:30, plus 30 gives 10:00, and
        ' the 45-minute Lunch runs to 10:45.
        Assert.Equal({"09:00-09:30", "09:30-10:00", "10:00-10:45"}, Tagged(overview, "agendaOverviewItemTime"))
        Assert.Equal({"Welcome", "Review", "Lunch"}, Tagged(overview, "agendaOverviewItemThema"))
        Assert.Equal({"Welcome"}, Tagged(pres.Slides(3), "agendaItemMarker"))
        Assert.Equal({"Lunch"}, Tagged(pres.Slides(5), "agendaItemMarker"))
        Assert.Equal({"10:00-10:45"}, Tagged(pres.Slides(5), "agendaItemTimeMarker"))

        ' A user slide is inserted at 4, between Welcome's and Review's slides, so Review moves to
        ' 5 and Lunch to 6.
        pres.Slides.AddSlide(4, pres.SlideMaster.CustomLayouts(2)).Shapes(1).TextFrame.TextRange.Text = "Mine"
        ' These are the IDs of the overview and the three item slides, leaving out the user slide
        ' at 4.
        Dim oldIds = {2, 3, 5, 6}.Select(Function(i) pres.Slides(i).SlideID).ToList()
        WithDialog(Sub(d)
                       ' Update is expected to be enabled because the presentation already holds
                       ' an agenda.
                       Assert.True(d.btnUpdateAgenda.Enabled)
                       d.TreeView2.SelectedNode = d.TreeView2.Nodes(0)
                       d.txtTheme.Text = "Hello"
                       Run(d, "btnUpdateAgenda_Click")
                   End Sub)
        ' The count is still six, so the update replaced the agenda slides instead of adding new
        ' ones, and the user slide survived.
        Assert.Equal(6, pres.Slides.Count)
        Assert.Equal({"Hello", "Review", "Lunch"}, Tagged(pres.Slides(2), "agendaOverviewItemThema"))
        Assert.Equal({"Hello"}, Tagged(pres.Slides(3), "agendaItemMarker"))
        Assert.Equal("Mine", pres.Slides(4).Shapes(1).TextFrame.TextRange.Text)
        Assert.Equal({"Review"}, Tagged(pres.Slides(5), "agendaItemMarker"))
        ' A new slide ID at 2 shows that the overview was rebuilt, not edited in place.
        Assert.DoesNotContain(pres.Slides(2).SlideID, oldIds)
        ' The template presentations opened on the way are closed again.
        Assert.Equal(open, Host.Session.Application.Presentations.Count)
    End Sub

    <Fact>
    Public Sub OutlineCreateThenUpdate()
        Dim pres = Host.NewPresentation()
        Dim open As Integer = Host.Session.Application.Presentations.Count
        ' With no input, the dialog's sample outline of two chapters is turned into slides.
        WithDialog(Sub(d) Run(d, "btnCreateOutline_Click"))
        ' Four slides are the title slide, an overview at 2 listing both chapters, and one slide
        ' for each chapter at 3 and 4.
        Assert.Equal(4, pres.Slides.Count)
        Assert.Equal({"Introduction", "Results"}, Tagged(pres.Slides(2), "outlineAktivItem"))
        Assert.Equal({"A", "B"}, Tagged(pres.Slides(2), "outlineAktivItemNumber"))
        Assert.Equal({"Goals"}, Tagged(pres.Slides(2), "outlineAktivSubItem"))
        Assert.Equal({"Introduction"}, Tagged(pres.Slides(3), "outlineAktivItem"))
        ' On a chapter's slide, the current chapter carries the active tag and the other chapters
        ' carry the not-active tag.
        Assert.Equal({"Results"}, Tagged(pres.Slides(3), "outlineNotAktivItem"))
        Assert.Equal({"Results"}, Tagged(pres.Slides(4), "outlineAktivItem"))

        WithDialog(Sub(d)
                       Assert.True(d.btnUpdate.Enabled)
                       ' The second chapter is renamed; the slide count stays four and every slide
                       ' shows the new name.
                       d.TreeView1.SelectedNode = d.TreeView1.Nodes(1)
                       d.txtChapter.Text = "Outcome"
                       Run(d, "btnUpdate_Click")
                   End Sub)
        Assert.Equal(4, pres.Slides.Count)
        Assert.Equal({"Introduction", "Outcome"}, Tagged(pres.Slides(2), "outlineAktivItem"))
        Assert.Equal({"Outcome"}, Tagged(pres.Slides(3), "outlineNotAktivItem"))
        Assert.Equal({"Outcome"}, Tagged(pres.Slides(4), "outlineAktivItem"))
        Assert.Equal(open, Host.Session.Application.Presentations.Count)
    End Sub

    <Fact>
    Public Sub AgendaSaveThenLoadGivesTheSameItems()
        Host.NewPresentation()
        ' The file has a fixed name in the temp folder, so each run overwrites the previous one.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "b-agenda-test.schedule")
        ' These arrays are filled inside the dialog callback and checked after the dialog has
        ' closed.
        Dim saved As String() = Nothing, loaded As String() = Nothing
        WithDialog(Sub(d)
                       d.TreeView2.SelectedNode = d.TreeView2.Nodes(1)
                       Run(d, "btnNewNodeAgenda_Click")
                       d.txtTheme.Text = "Lunch"
                       d.txtResponsible.Text = "Chef"
                       d.nudDuration.Value = 45
                       ' The snapshot is taken before saving, so the comparison covers the whole
                       ' save and load.
                       saved = Items(d.TreeView2)
                       ' Passing the path calls saveAgenda directly, with no file dialog.
                       Run(d, "saveAgenda", file)
                       ' Starting a new agenda resets the tree to the two sample items; the assert
                       ' shows the third item is gone before loading.
                       Run(d, "btnNewAgenda_Click")
                       Assert.Equal(2, d.TreeView2.Nodes.Count)
                       Run(d, "loadBasisAgenda", file)
                       loaded = Items(d.TreeView2)
                   End Sub)
        Assert.Equal(3, saved.Length)
        ' Lunch gets 10:00-10:45 from the chained times; the fifth field was never set and holds
        ' "Location".
        Assert.Equal("10:00|10:45|Lunch|Chef|Location", saved(2))
        Assert.Equal(saved, loaded)
    End Sub

    <Fact>
    Public Sub AgendaTimeRules()
        Host.NewPresentation()
        Dim seen As List(Of String) = Nothing
        WithDialog(Sub(d)
                       ' With no item selected, a start and a length are taken and typing a topic changes no item.
                       d.TreeView2.SelectedNode = Nothing
                       d.txtStart.Text = "09:30"
                       Run(d, "txtStart_LostFocus")
                       ' "09:30" becomes 9 × 60 + 30 = 570 minutes in nudStart.
                       Assert.Equal(570, d.nudStart.Value)
                       d.txtDuration.Text = "00:30"
                       Run(d, "txtDuration_LostFocus")
                       d.txtTheme.Text = "None"
                       ' A start or length that is not exactly hh:mm gets the add-in's own message (a
                       ' nested dialog, so it needs its own answer).
                       d.TreeView2.SelectedNode = d.TreeView2.Nodes(0)
                       Using inner As New DialogAnswer(DialogResult.OK)
                           ' "9.30" uses the wrong separator and "109:30" has three hour digits,
                           ' so neither is exactly hh:mm.
                           For Each start In {"9.30", "109:30"}
                               d.txtStart.Text = start
                               Run(d, "txtStart_LostFocus")
                           Next
                           ' A leading character makes the length fail the hh:mm check as well.
                           d.txtDuration.Text = "x01:15"
                           Run(d, "txtDuration_LostFocus")
                           ' The inner answer records the three warnings raised by these
                           ' lost-focus calls.
                           seen = inner.Seen
                       End Using
                       ' A valid start is restored before deleting, so the remaining items are
                       ' recomputed from 09:00.
                       d.txtStart.Text = "09:00"
                       ' Deleting the first item moves the later ones up to the start time.
                       Run(d, "btnDeleteNodeAgenda_Click")
                       ' Review moves from 09:30-10:00 up to 09:00-09:30, and it is now the only
                       ' item.
                       Assert.Equal({"09:00|09:30|Review|Team|Room 1"}, Items(d.TreeView2))
                       ' The end box shows where the last remaining item finishes.
                       Assert.Equal("09:30", d.txtEnd.Text)
                       ' In 12-hour mode an item that ends past midnight keeps its 24-hour end.
                       Run(d, "btnNewNodeAgenda_Click")
                       d.nudDuration.Value = 45
                       d.rdo12h.Checked = True
                       ' 23 × 60 + 30 = 1410 minutes, which is 23:30.
                       d.nudStart.Value = 23 * 60 + 30
                       ' Only start and end are compared: the 30-minute item ends at 24:00 and the
                       ' 45-minute one at 24:45, still shown in 24-hour form.
                       Assert.Equal({"23:30|24:00", "24:00|24:45"}, Items(d.TreeView2).Select(Function(i) String.Join("|", i.Split("|"c).Take(2))))
                       For Each node As TreeNode In d.TreeView2.Nodes
                           d.TreeView2.SelectedNode = node
                           ' AfterSelect loads each node's fields into the controls, so after the
                           ' loop the controls show the last node.
                           Run(d, "TreeView2_AfterSelect", d.TreeView2, New TreeViewEventArgs(node))
                       Next
                       ' The last node's 45 minutes comes back from its stored fields.
                       Assert.Equal(45, d.nudDuration.Value)
                   End Sub)
        ' Each of the two bad starts gives the resource message; the bad length's message is
        ' checked separately below for the quoted "hh:mm".
        Assert.True(seen.Where(Function(s) s.Contains(FenneRix.My.Resources.msgTimeFormatting)).Count() = 2, String.Join(vbLf, seen))
        Assert.True(seen.Any(Function(s) s.Contains("""hh:mm""")), String.Join(vbLf, seen))
    End Sub
End Class

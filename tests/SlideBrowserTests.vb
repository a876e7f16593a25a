''' <summary>
''' Drives the modal slide browser from its ribbon button and checks the results in the presentation
''' and in the my-slides files. WithBrowser opens the browser and runs each test's actions inside it
''' while it is shown; it answers Yes to any message box, then closes the browser and rethrows any
''' failure once the click returns. Thumbnails and Titles read the browser's thumbnail panel and its
''' bound slide rows, so tests can pick a row position by title. The my-slides test uses one run id
''' across three browser sessions (take up, rename and delete, final delete), and checks the XML
''' index, the thumbnail file and the kept presentation between them.
''' </summary>
Public Class SlideBrowserTests
    ''' <summary>Opens the slide browser (modal) and runs act on it; message boxes it raises are answered Yes.</summary>
    Private Shared Sub WithBrowser(ByVal act As Action(Of FenneRix.slideBrowser))
        ' Forms other than the browser are answered Yes. A call for the browser while act is
        ' running returns None, which keeps it open.
        Dim state As Integer = 0 ' 0 not seen, 1 acting, 2 done
        Dim failure As Exception = Nothing
        Using answer As New DialogAnswer(Function(f)
                                   Dim b = TryCast(f, FenneRix.slideBrowser)
                                   If b Is Nothing Then Return DialogResult.Yes
                                   If state = 1 Then Return DialogResult.None
                                   If state = 0 Then
                                       state = 1
                                       ' Message boxes the dialog raises meanwhile are answered Yes (a busy timer does not tick again).
                                       Using New DialogAnswer(Function(g) If(g Is b, DialogResult.None, DialogResult.Yes))
                                           ' A failure in act is caught so that the browser still
                                           ' gets Cancel and closes. It is rethrown after Click
                                           ' returns, wrapped, with the original as inner
                                           ' exception.
                                           Try
                                               act(b)
                                           Catch ex As Exception
                                               failure = ex
                                           End Try
                                       End Using
                                       state = 2
                                   End If
                                   Return DialogResult.Cancel
                               End Function)
            Host.Session.Click("slideBrowser")
            ' If the browser never appeared, the failure message lists the texts the answer saw
            ' instead.
            Assert.True(state = 2, "The slide browser did not open: " & String.Join("; ", answer.Seen))
        End Using
        If failure IsNot Nothing Then Throw New Exception("in the dialog", failure)
    End Sub

    Private Shared Function Thumbnails(ByVal b As FenneRix.slideBrowser) As List(Of PictureBox)
        ' Only picture boxes with a Tag count; per the search test, the Tag holds a file name and
        ' a slide number joined by "###".
        Return b.panelSlides.Controls.OfType(Of PictureBox)().Where(Function(p) p.Tag IsNot Nothing).ToList()
    End Function

    Private Shared Function Titles(ByVal b As FenneRix.slideBrowser) As List(Of String)
        ' The rows are returned in binding-source order, so IndexOf on a title gives a Position
        ' for SlidesBindingSource.
        Return b.SlidesBindingSource.List.Cast(Of Object).Select(Function(r) CStr(r("slideTitle"))).ToList()
    End Function

    Private Shared Function Title(ByVal s As PowerPoint.Slide) As String
        Return s.Shapes.Item("Title").TextFrame.TextRange.Text
    End Function

    <Fact>
    Public Sub BrowseSearchAndInsertAfterCurrentSlide()
        Dim pres As PowerPoint.Presentation
        pres = Host.NewPresentation()
        pres.SlideMaster.HeadersFooters.Footer.Text = "Footer of the presentation"
        Dim found As New List(Of String)
        WithBrowser(Sub(b)
                        ' Selects the first second-level node named "Timelines"; that category
                        ' holds three thumbnails.
                        b.TreeView1.SelectedNode = b.TreeView1.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).First(Function(n) n.Text = "Timelines")
                        Dim pics = Thumbnails(b)
                        Assert.Equal(3, pics.Count)
                        ' The trial keeps the first thumbnail selected: a click on the second does not move it.
                        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pics(1), {EventArgs.Empty})
                        ' Insert puts the template slide after the current one: the one-slide
                        ' presentation grows to two, the new slide takes the presentation's footer
                        ' and becomes the view's slide.
                        b.btnInsertSlide.PerformClick()
                        b.txtSearch.Text = "milestone"
                        b.btnSearch.PerformClick()
                        ' Search results are read from the thumbnail tags.
                        found.AddRange(Thumbnails(b).Select(Function(p) CStr(p.Tag)))
                    End Sub)
        Assert.Equal(2, pres.Slides.Count)
        Assert.Equal("Template 5, slide 1", Title(pres.Slides(2)))
        Assert.Equal("Footer of the presentation", pres.Slides(2).HeadersFooters.Footer.Text)
        Assert.Equal(2, CType(Host.Session.Application.ActiveWindow.View.Slide, PowerPoint.Slide).SlideIndex)
        Assert.Equal({"QS Slide Templates 5.pptx###1", "QS Slide Templates 6.pptx###1"}, found)
    End Sub

    <Fact>
    Public Sub MySlidesTakeUpRenameAndDelete()
        Dim pres As PowerPoint.Presentation
        pres = Host.NewPresentation()
        ' Eight hex characters from a new GUID make the subcategory, captions and keywords unique,
        ' so entries left in the documents folder by earlier runs do not match.
        Dim run As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim subCategory As String = "Test " & run
        For Each caption As String In {"A " & run, "B " & run}
            ' Each caption is also written into slide 1's first shape, so the slide that is taken
            ' up carries that caption as its text.
            pres.Slides(1).Shapes(1).TextFrame.TextRange.Text = caption
            WithBrowser(Sub(b)
                            b.TabControl1.SelectedTab = b.pageMySlides
                            b.cboSubCategories.Focus()
                            b.cboSubCategories.Text = subCategory
                            b.txtCaption.Focus()
                            b.txtCaption.Text = caption
                            b.txtKeywords1.Text = "kw" & run
                            b.btnTakeUp.PerformClick()
                        End Sub)
        Next
        Dim folder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), FenneRix.My.Resources.myAlsaLinFolder, FenneRix.My.Resources.mySlidesFolder)
        Dim ns As XNamespace = "urn:pelviVio:alsaLin:basic:slides"
        ' Reloads the XML index on every call and keeps the slide elements of this run's
        ' subcategory.
        Dim mine = Function() XDocument.Load(IO.Path.Combine(folder, FenneRix.My.Resources.mySlidesXMLDoc)).Descendants(ns + "slide").Where(Function(x) x.Element(ns + "subCategory").Value = subCategory).ToList()
        Assert.Equal(2, mine().Count)
        Dim tree As New List(Of String)
        WithBrowser(Sub(b)
                        ' Records each child of the first tree node as "root/child", so the new
                        ' subcategory can be found under My Slides.
                        tree.AddRange(b.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) b.TreeView1.Nodes(0).Text & "/" & n.Text))
                        b.TabControl1.SelectedTab = b.pageMySlides
                        ' Slide A is deleted by its row position; then slide B's row is selected
                        ' and renamed through the bound title box.
                        b.SlidesBindingSource.Position = Titles(b).IndexOf("A " & run)
                        b.BindingNavigatorDeleteItem.PerformClick()
                        b.SlidesBindingSource.Position = Titles(b).IndexOf("B " & run)
                        b.SlideTitleTextBox.Focus()
                        b.SlideTitleTextBox.Text = "Renamed " & run
                        b.Keywords1TextBox.Focus() ' leaving the box writes it to the row; under Mono the save's EndEdit does not
                        b.BindingNavigatorSaveItem.PerformClick()
                    End Sub)
        Assert.Contains("My Slides/" & subCategory, tree)
        Dim left = mine()
        Assert.Equal({"Renamed " & run}, left.Select(Function(x) x.Element(ns + "slideTitle").Value))
        ' The stored thumbnail path is relative to the personal folder and uses backslashes, which
        ' are turned into slashes before the existence check.
        Assert.True(IO.File.Exists(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), left(0).Element(ns + "thumbNail").Value.Replace("\", "/"))))
        ' The my-slides presentation keeps the remaining slide, with the text it was taken up with.
        Dim kept As PowerPoint.Presentation = Host.Session.Application.Presentations.Open(IO.Path.Combine(folder, FenneRix.My.Resources.mySlidesPresentationName), Office.MsoTriState.msoTrue, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse)
        ' The presentation is opened read-only, untitled and without a window, and it is closed as
        ' soon as the texts are read.
        Dim texts = kept.Slides.Cast(Of PowerPoint.Slide).Select(Function(s) s.Shapes(1).TextFrame.TextRange.Text).ToList()
        kept.Close()
        Assert.Contains("B " & run, texts)
        Assert.DoesNotContain("A " & run, texts)
        ' Deleting the last slide of the subcategory removes the subcategory too (after a Yes).
        WithBrowser(Sub(b)
                        b.TabControl1.SelectedTab = b.pageMySlides
                        b.SlidesBindingSource.Position = Titles(b).IndexOf("Renamed " & run)
                        b.BindingNavigatorDeleteItem.PerformClick()
                    End Sub)
        Assert.Empty(mine())
        ' Caption elements list the subcategory names, so this checks that the subcategory itself
        ' is gone from the index.
        Assert.DoesNotContain(subCategory, XDocument.Load(IO.Path.Combine(folder, FenneRix.My.Resources.mySlidesXMLDoc)).Descendants(ns + "caption").Select(Function(x) x.Value))
    End Sub
End Class

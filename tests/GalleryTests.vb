''' <summary>The object, corporate object and text box galleries, and my objects (save, insert, manage).</summary>
Public Class GalleryTests
    ''' <summary>
    ''' Every test shares the one session, which is started lazily by Host.
    ''' </summary>
    Private Shared ReadOnly s As HostSession = Host.Session

    Private Shared Function Gallery(ByVal menu As XElement, ByVal id As String) As XElement
        ' Single also checks that exactly one gallery in the menu has this id.
        Return menu.Elements().Single(Function(e) e.Name.LocalName = "gallery" AndAlso e.@id = id)
    End Function

    Private Shared Function Tip(ByVal gallery As XElement, ByVal index As Integer) As String
        ' Calls the ribbon callback named in the gallery's getItemSupertip attribute, as the
        ' ribbon would, with a control carrying the gallery's id and the zero-based item index.
        Return CStr(s.Call(gallery.@getItemSupertip, New RibbonControl(gallery.@id), index))
    End Function

    ''' <summary>The selection of the active window, as names.</summary>
    Private Shared Function Selected() As String()
        Return s.Application.ActiveWindow.Selection.ShapeRange.Cast(Of PowerPoint.Shape).Select(Function(x) x.Name).ToArray()
    End Function

    <Fact>
    Public Sub ObjectGalleryInsertsTheLibraryShapeSelected()
        Dim slide As PowerPoint.Slide = Host.NewPresentation().Slides(1)
        ' Content returns the XML that the dynamic menu's callback builds.
        Dim menu As XElement = s.Content("formsMenu")
        Dim arrows As XElement = Gallery(menu, "objArrows")
        Assert.Equal("Pfeile", arrows.@label)
        ' The item count comes from the getItemCount callback for this gallery id, not from the
        ' menu XML.
        Assert.Equal(2, s.Get("objArrows", "getItemCount"))
        ' The index is zero-based, so 1 is the second arrow.
        Assert.Equal("Pfeil links", Tip(arrows, 1))
        ' The processArrows entry is placed last in the menu.
        Assert.Equal("processArrows", menu.Elements().Last().@id)
        ' Clicking the item inserts the library shape and leaves only it selected, under its
        ' library name.
        s.ClickItem("objArrows", 1)
        Assert.Equal({"arrowLeft"}, Selected())
        Assert.Equal(Office.MsoAutoShapeType.msoShapeLeftArrow, slide.Shapes("arrowLeft").AutoShapeType)
    End Sub

    <Fact>
    Public Sub CorporateObjectsComeFirstFromCommonApplicationData()
        Dim folder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), FenneRix.My.Resources.corporateAlsaLinFolder, FenneRix.My.Resources.corporateObjectsFolder)
        Dim library As String = IO.Path.Combine(Host.AddIn.myHelpers.getApplicationPath(), "library", "objects")
        IO.Directory.CreateDirectory(folder)
        Try
            ' Overwriting lets a copy left over from an earlier run be replaced instead of making
            ' the copy fail.
            IO.File.Copy(IO.Path.Combine(library, "objects.pptx"), IO.Path.Combine(folder, "corporate.pptx"), True)
            ' The corporate XML is the library XML pointed at the copied deck, with element texts
            ' starting "obj" changed to "corp" so the ids become corpArrows and corpBoxes, and the
            ' boxes label renamed.
            Dim xml As String = IO.File.ReadAllText(IO.Path.Combine(library, "objects.xml")).Replace("objects.pptx", "corporate.pptx").Replace(">obj", ">corp").Replace("Kästen", "Firmenkästen")
            IO.File.WriteAllText(IO.Path.Combine(folder, FenneRix.My.Resources.corporateObjectsXmlDoc), xml)
            s.Call("Ribbon_Load", s.RibbonUI)   ' the corporate library is read when the ribbon loads
            Dim slide As PowerPoint.Slide = Host.NewPresentation().Slides(1)
            Dim menu As XElement = s.Content("formsMenu")
            Dim ids As String() = menu.Elements().Select(Function(e) e.@id).ToArray()
            ' Corporate galleries come first, then the separator, then the add-in's own galleries.
            Assert.Equal({"corpArrows", "corpBoxes", "mSepCorpObj", "objArrows", "objBoxes"}, ids.Take(5))
            Assert.Equal("Firmenkästen", Gallery(menu, "corpBoxes").@label)
            Assert.Equal(1, s.Get("corpBoxes", "getItemCount"))
            Assert.Equal("Rechteck", Tip(Gallery(menu, "corpBoxes"), 0))
            s.ClickItem("corpBoxes", 0)
            Assert.Equal({"box"}, Selected())
            Assert.Equal("Text", slide.Shapes("box").TextFrame.TextRange.Text)
        Finally
            IO.Directory.Delete(folder, True)   ' others may have corporate libraries there too
            ' The parent folder is removed only when nothing else is left in it.
            If Not IO.Directory.EnumerateFileSystemEntries(IO.Path.GetDirectoryName(folder)).Any() Then IO.Directory.Delete(IO.Path.GetDirectoryName(folder))
        End Try
    End Sub

    <Fact>
    Public Sub TextBoxGalleryInsertsTheLibraryTextBox()
        Dim slide As PowerPoint.Slide = Host.NewPresentation().Slides(1)
        Dim menu As XElement = s.Content("textBoxesMenu")
        Assert.Equal("insertTextBoxAction", Gallery(menu, "tbNotes").@onAction)
        Assert.Equal(2, s.Get("tbNotes", "getItemCount"))
        Assert.Equal("Quelle", Tip(Gallery(menu, "tbNotes"), 1))
        Dim before As Integer = slide.Shapes.Count
        s.ClickItem("tbNotes", 1)
        ' Exactly one shape is added: the library text box.
        Assert.Equal(before + 1, slide.Shapes.Count)
        Assert.Equal(Office.MsoShapeType.msoTextBox, slide.Shapes("source").Type)
        Assert.Equal("Quelle:", slide.Shapes("source").TextFrame.TextRange.Text)
    End Sub

    ''' <summary>
    ''' Saved objects live under the user's Personal folder, so they persist between runs.
    ''' </summary>
    Private Shared ReadOnly myObjects As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), FenneRix.My.Resources.myAlsaLinFolder, FenneRix.My.Resources.myObjectsFolder)

    ''' <summary>A new presentation with one oval selected on its slide, the my-objects menu shown.</summary>
    Private Shared Function SelectedOval() As PowerPoint.Slide
        Dim slide As PowerPoint.Slide = Host.NewPresentation().Slides(1)
        ' The oval gets a fixed name so later assertions can find it by name.
        slide.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeOval, 100, 100, 80, 40).Name = "myOval"
        ' Shapes.Range with the last index selects only the new oval.
        slide.Shapes.Range({slide.Shapes.Count}).Select()
        ' The my-objects menu is rendered through its callback, as opening it in the ribbon would.
        s.Content("myFormsMenu")
        Return slide
    End Function

    <Fact>
    Public Sub SavedObjectInsertsAgainAndIsRenamedAndDeleted()
        Dim slide As PowerPoint.Slide = SelectedOval()
        ' A GUID in the title keeps the entry unique among objects left in the persistent store by
        ' earlier runs.
        Dim title As String = "Oval " & Guid.NewGuid().ToString("N")
        Using New DialogAnswer(Function(f)
                                   Dim d = CType(f, FenneRix.addObjectToMyObjects)
                                   d.cboCategories.Focus()
                                   d.cboCategories.Text = "Test shapes"
                                   d.txtCaption.Focus()   ' leaving the box takes up a new category
                                   d.txtCaption.Text = title
                                   ' The take-up button is pressed, then OK is returned so the
                                   ' dialog closes.
                                   d.btnTakeUp.PerformClick()
                                   Return DialogResult.OK
                               End Function)
            s.Click("saveMarkedObject")
        End Using
        ' The new category becomes a gallery found by its label.
        Dim gallery As XElement = s.Content("myFormsMenu").Elements().Single(Function(e) e.@label = "Test shapes")
        ' The saved object is the last item of its category, at index count - 1.
        Dim index As Integer = CInt(s.Get(gallery.@id, "getItemCount")) - 1
        Assert.Equal(title, Tip(gallery, index))
        ' The gallery items are 54 high and 72 wide.
        Assert.Equal({54, 72}, {s.Get(gallery.@id, "getItemHeight"), s.Get(gallery.@id, "getItemWidth")})
        ' The element whose text is the unique title sits inside the object's record, which is its
        ' parent.
        Dim entry As XElement = XDocument.Load(IO.Path.Combine(myObjects, "myObjects.xml")).Descendants().Single(Function(e) e.Value = title).Parent
        ' The stored thumbnail path is relative to Personal; backslashes are swapped for "/" so it
        ' resolves where "/" is the separator.
        Dim thumbNail As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), entry.Elements().Single(Function(e) e.Name.LocalName = "thumbNail").Value.Replace("\", "/"))
        Assert.True(IO.File.Exists(thumbNail))
        ' This slide id is kept so the deck can later be checked for the removed slide.
        Dim slideId As String = entry.Elements().Single(Function(e) e.Name.LocalName = "slideNumber").Value
        Dim count As Integer = slide.Shapes.Count
        s.ClickItem(gallery.@id, index)
        ' Inserting from the gallery adds exactly one shape, an oval at the end of the collection.
        Assert.Equal(count + 1, slide.Shapes.Count)
        Assert.Equal({"myOval"}, Selected())
        Assert.Equal(Office.MsoAutoShapeType.msoShapeOval, slide.Shapes(count + 1).AutoShapeType)

        ' The delete asks first: it is clicked after this answer returns, so that the question gets answered too.
        Dim renamed As Boolean, stage As Integer
        ' Stage 0 fills the manage form and renames, stage 1 leaves the form open while the queued
        ' delete runs, and stage 2 closes it. Any other form, such as the delete question, is
        ' answered Yes.
        Using New DialogAnswer(Function(f)
                                   If TypeOf f IsNot FenneRix.manageMyObjects Then Return DialogResult.Yes
                                   If stage = 2 Then Return DialogResult.Cancel
                                   If stage = 1 Then Return DialogResult.None
                                   stage = 1
                                   Dim m = CType(f, FenneRix.manageMyObjects)
                                   m.lstCategories.SelectedItem = "Test shapes"
                                   m.lstObjects.SelectedItem = title
                                   m.txtTitle.Text = title & " renamed"
                                   m.btnRename.PerformClick()
                                   ' The file is read right after the rename, so the rename must
                                   ' already be written out.
                                   renamed = IO.File.ReadAllText(IO.Path.Combine(myObjects, "myObjects.xml")).Contains(title & " renamed")
                                   ' BeginInvoke queues the delete until after this callback
                                   ' returns, so its confirmation appears while the timer can
                                   ' still answer Yes.
                                   m.BeginInvoke(Sub()
                                                     m.btnDelete.PerformClick()
                                                     stage = 2
                                                 End Sub)
                                   Return DialogResult.None
                               End Function)
            s.Click("showObjectsTaspPane")
        End Using
        Assert.True(renamed)
        ' After the delete, the title, the thumbnail file and the object's slide in the deck are
        ' all gone.
        Assert.DoesNotContain(title, IO.File.ReadAllText(IO.Path.Combine(myObjects, "myObjects.xml")))
        Assert.False(IO.File.Exists(thumbNail))
        Assert.DoesNotContain("<slide id=""" & slideId & """", IO.File.ReadAllText(IO.Path.Combine(myObjects, "MyObjects.pptx")))
    End Sub

    <Fact>
    Public Sub TakeUpNeedsCategoryAndTitle()
        SelectedOval()
        Dim enabled As New List(Of Boolean)
        Using New DialogAnswer(Function(f)
                                   Dim d = CType(f, FenneRix.addObjectToMyObjects)
                                   ' The pairs are: category without title, title without
                                   ' category, a blank title, and both filled in; only the last
                                   ' should enable take-up.
                                   For Each pair As String() In {({"Test shapes", ""}), ({"", "A title"}), ({"Test shapes", "  "}), ({"Test shapes", "A title"})}
                                       d.cboCategories.Text = pair(0)
                                       d.txtCaption.Text = pair(1)
                                       enabled.Add(d.btnTakeUp.Enabled)
                                   Next
                                   d.cboCategories.Text = ""
                                   Return DialogResult.Cancel
                               End Function)
            s.Click("saveMarkedObject")
        End Using
        Assert.Equal({False, False, False, True}, enabled)
    End Sub

    <Fact>
    Public Sub SaveMarkedObjectWithoutShapesOnlySaysSo()
        Host.NewPresentation()
        s.Content("myFormsMenu")
        Using answer As New DialogAnswer(DialogResult.OK)
            s.Click("saveMarkedObject")
            ' Each entry in Seen reads "caption: text", so the only message ends with ": "
            ' followed by the resource text.
            Assert.EndsWith(": " & FenneRix.My.Resources.msgNoShapeSelectedError, Assert.Single(answer.Seen))
        End Using
    End Sub
End Class

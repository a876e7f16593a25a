Imports PowerPointStandIn

''' <summary>The object, corporate object and text box galleries, and my objects (save, insert, manage).</summary>
Public Class GalleryTests
    Private Shared ReadOnly s As HostSession = Host.Session

    Private Shared Function Gallery(ByVal menu As XElement, ByVal id As String) As XElement
        Return menu.Elements().Single(Function(e) e.Name.LocalName = "gallery" AndAlso e.@id = id)
    End Function

    Private Shared Function Tip(ByVal gallery As XElement, ByVal index As Integer) As String
        Return CStr(s.Call(gallery.@getItemSupertip, New RibbonControl(gallery.@id), index))
    End Function

    ''' <summary>A new presentation; the first window of a session shows the activator, closed as a user would.</summary>
    Private Shared Function NewPresentation() As PowerPoint.Presentation
        Using New DialogAnswer(DialogResult.Cancel)
            Return Host.NewPresentation()
        End Using
    End Function

    ''' <summary>The selection of the active window, as names.</summary>
    Private Shared Function Selected() As String()
        Return s.Application.ActiveWindow.Selection.ShapeRange.Cast(Of PowerPoint.Shape).Select(Function(x) x.Name).ToArray()
    End Function

    <Fact>
    Public Sub ObjectGalleryInsertsTheLibraryShapeSelected()
        Dim slide As PowerPoint.Slide = NewPresentation().Slides(1)
        Dim menu As XElement = s.Content("formsMenu")
        Dim arrows As XElement = Gallery(menu, "objArrows")
        Assert.Equal("Pfeile", arrows.@label)
        Assert.Equal(2, s.Get("objArrows", "getItemCount"))
        Assert.Equal("Pfeil links", Tip(arrows, 1))
        Assert.Equal("processArrows", menu.Elements().Last().@id)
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
            IO.File.Copy(IO.Path.Combine(library, "objects.pptx"), IO.Path.Combine(folder, "corporate.pptx"), True)
            Dim xml As String = IO.File.ReadAllText(IO.Path.Combine(library, "objects.xml")).Replace("objects.pptx", "corporate.pptx").Replace(">obj", ">corp").Replace("Kästen", "Firmenkästen")
            IO.File.WriteAllText(IO.Path.Combine(folder, FenneRix.My.Resources.corporateObjectsXmlDoc), xml)
            s.Call("Ribbon_Load", s.RibbonUI)   ' the corporate library is read when the ribbon loads
            Dim slide As PowerPoint.Slide = NewPresentation().Slides(1)
            Dim menu As XElement = s.Content("formsMenu")
            Dim ids As String() = menu.Elements().Select(Function(e) e.@id).ToArray()
            Assert.Equal({"corpArrows", "corpBoxes", "mSepCorpObj", "objArrows", "objBoxes"}, ids.Take(5))
            Assert.Equal("Firmenkästen", Gallery(menu, "corpBoxes").@label)
            Assert.Equal(1, s.Get("corpBoxes", "getItemCount"))
            Assert.Equal("Rechteck", Tip(Gallery(menu, "corpBoxes"), 0))
            s.ClickItem("corpBoxes", 0)
            Assert.Equal({"box"}, Selected())
            Assert.Equal("Text", slide.Shapes("box").TextFrame.TextRange.Text)
        Finally
            IO.Directory.Delete(folder, True)   ' others may have corporate libraries there too
            If Not IO.Directory.EnumerateFileSystemEntries(IO.Path.GetDirectoryName(folder)).Any() Then IO.Directory.Delete(IO.Path.GetDirectoryName(folder))
        End Try
    End Sub

    <Fact>
    Public Sub TextBoxGalleryInsertsTheLibraryTextBox()
        Dim slide As PowerPoint.Slide = NewPresentation().Slides(1)
        Dim menu As XElement = s.Content("textBoxesMenu")
        Assert.Equal("insertTextBoxAction", Gallery(menu, "tbNotes").@onAction)
        Assert.Equal(2, s.Get("tbNotes", "getItemCount"))
        Assert.Equal("Quelle", Tip(Gallery(menu, "tbNotes"), 1))
        Dim before As Integer = slide.Shapes.Count
        s.ClickItem("tbNotes", 1)
        Assert.Equal(before + 1, slide.Shapes.Count)
        Assert.Equal(Office.MsoShapeType.msoTextBox, slide.Shapes("source").Type)
        Assert.Equal("Quelle:", slide.Shapes("source").TextFrame.TextRange.Text)
    End Sub
End Class

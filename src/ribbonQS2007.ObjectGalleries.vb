' Builds the ribbon menu markup for the object and text box galleries and answers the callbacks
' those galleries name. getContentObjects and getContentTextBoxes turn each category node into a
' gallery whose id is the category's qs:name. Office then calls the count, image and supertip
' callbacks with that id as control.Id and a zero-based index. Each callback rebuilds the same
' XPath over xmlObjects or xmlCorporateObjects, matching objects whose qs:category equals the id,
' and takes the index-th match. The insert actions use that match to copy a shape from a source
' presentation, and the smart arrows toggle reads and writes the shared ctpArrows and
' ctpArrowsPressed state.
Imports System.Xml
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.PowerPoint
Imports System.Drawing
Imports System.Windows.Forms
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports FenneRix.My.Resources

Partial Public Class ribbonQS2007
    ' Object variables.

    ' Namespace manager.

    ' Index values.
#Region "Index variables"
#End Region


#Region "Objects gallery"
    ''' <summary>
    ''' Returns the complete menu as a string for a ribbon getContent callback: corporate galleries,
    ''' a separator, standard galleries, another separator, then the smart arrows toggle. Nothing is
    ''' cached, so the markup is rebuilt from the category node lists on every request.
    ''' </summary>
    Public Function getContentObjects(ByVal control As Microsoft.Office.Core.IRibbonControl) As String
        ' Define the xml customUI.
        Dim xContent As System.Xml.Linq.XDocument = New System.Xml.Linq.XDocument
        Dim customNameSpace As System.Xml.Linq.XNamespace = "http://schemas.microsoft.com/office/2006/01/customui"

        ' This pattern is based upon the ContextMenus example from the following blog post:
        ' http://blogs.msdn.com/vsod/archive/2006/11/09/how-to-add-a-ribbon-context-menu.aspx and 
        ' CustomContextMenu example from the VSTO 2005 CODE SAMPLES.
        Dim documentFromObject As XDocument = New XDocument(New XDeclaration("1.0", Nothing, Nothing),
         New XElement(XName.Get("menu", "http://schemas.microsoft.com/office/2006/01/customui"),
         New XAttribute("xmlns", "http://schemas.microsoft.com/office/2006/01/customui"), ""))

        ' Every gallery and button below is appended to this root menu. The explicit xmlns
        ' attribute matches the elements' namespace, so the serialized string declares the
        ' customUI namespace as the default and element names stay unprefixed.
        xContent = documentFromObject

        ' for each object category
        If ndlCorporateObjectCategories IsNot Nothing Then
            ' insert corporate object categories
            For Each categoryNode As XmlNode In ndlCorporateObjectCategories
                ' initialise the item counter
                Dim itemNumber As Integer = 0

                ' define the gallery
                Dim xGallery As XElement = New XElement(XName.Get("gallery", "http://schemas.microsoft.com/office/2006/01/customui"),
                    New XAttribute("xmlns", "http://schemas.microsoft.com/office/2006/01/customui"),
                New XAttribute("id", categoryNode.SelectSingleNode("qs:name", nspmgrObjects).InnerText),
                    New XAttribute("label", categoryNode.SelectSingleNode("qs:caption", nspmgrObjects).InnerText),
                    New XAttribute("columns", categoryNode.SelectSingleNode("qs:icon", nspmgrObjects).InnerText),
                    New XAttribute("rows", "5"),
                    New XAttribute("getItemImage", "getItemImageCorporateObjects"),
                    New XAttribute("getItemCount", "getItemCountCorporateObjects"),
                    New XAttribute("getItemSupertip", "getItemSupertipCorporateObjects"),
                New XAttribute("itemWidth", My.Settings.thumbNailWidth),
                New XAttribute("itemHeight", My.Settings.thumbNailHeight),
                    New XAttribute("onAction", "insertCorporateObjectAction"))
                ' The gallery id is the category's qs:name, and the count, image, supertip and
                ' insert callbacks filter objects on qs:category equal to that id, so the two
                ' values must match exactly. For example, a category named "charts" with three
                ' objects tagged "charts" yields a gallery showing three items. The columns
                ' attribute takes the category's qs:icon text, rows is fixed at 5 and item size
                ' comes from user settings. Ribbon ids must be unique, so a corporate and a
                ' standard category with the same name would give two galleries the same id.
                xContent.Root.Add(xGallery)
                itemNumber = itemNumber + 1
            Next

            ' The separator is added only when at least one corporate gallery was written. When
            ' ndlCorporateObjectCategories is Nothing, this whole corporate block, separator
            ' included, is skipped.
            If ndlCorporateObjectCategories.Count > 0 Then
                ' draw a separator line between corp objects and other objects.
                Dim xMenuSeparator As XElement = New XElement(XName.Get("menuSeparator", "http://schemas.microsoft.com/office/2006/01/customui"),
                    New XAttribute("xmlns", "http://schemas.microsoft.com/office/2006/01/customui"),
                    New XAttribute("id", "mSepCorpObj"))
                xContent.Root.Add(xMenuSeparator)
            End If
        End If

        ' for each object category
        For Each categoryNode As XmlNode In ndlObjectCategories
            ' intialise the item counter
            Dim itemNumber As Integer = 0

            ' define the gallery
            Dim xGallery As XElement = New XElement(XName.Get("gallery", "http://schemas.microsoft.com/office/2006/01/customui"),
                New XAttribute("xmlns", "http://schemas.microsoft.com/office/2006/01/customui"),
            New XAttribute("id", categoryNode.SelectSingleNode("qs:name", nspmgrObjects).InnerText),
                New XAttribute("label", categoryNode.SelectSingleNode("qs:caption", nspmgrObjects).InnerText),
                New XAttribute("columns", categoryNode.SelectSingleNode("qs:icon", nspmgrObjects).InnerText),
                New XAttribute("rows", "5"),
                New XAttribute("getItemImage", "getItemImageObjects"),
                New XAttribute("getItemCount", "getItemCountObjects"),
                New XAttribute("getItemSupertip", "getItemSupertipObjects"),
            New XAttribute("itemWidth", My.Settings.thumbNailWidth),
            New XAttribute("itemHeight", My.Settings.thumbNailHeight),
                New XAttribute("onAction", "insertObjectAction"))
            ' Unlike the corporate list, ndlObjectCategories is iterated without a Nothing check,
            ' so it must be loaded before the ribbon asks for content. Otherwise For Each throws
            ' and no markup is returned.
            xContent.Root.Add(xGallery)
            itemNumber = itemNumber + 1
        Next

        ' define the menuSeparator
        Dim xMenuSeparator1 As XElement = New XElement(XName.Get("menuSeparator", "http://schemas.microsoft.com/office/2006/01/customui"),
            New XAttribute("xmlns", "http://schemas.microsoft.com/office/2006/01/customui"),
            New XAttribute("id", "mSep1"))
        ' This separator is always written, even when there are no galleries above it.
        xContent.Root.Add(xMenuSeparator1)

        ' define the smart Arrows toggle-button.
        Dim xToggleButtonArrows As XElement = New XElement(XName.Get("toggleButton", "http://schemas.microsoft.com/office/2006/01/customui"),
            New XAttribute("xmlns", "http://schemas.microsoft.com/office/2006/01/customui"),
            New XAttribute("id", "processArrows"),
            New XAttribute("getLabel", "getLabel"),
            New XAttribute("showImage", "false"),
            New XAttribute("getPressed", "getPressedArrows"),
            New XAttribute("onAction", "pressArrows"),
            New XAttribute("getEnabled", "getEnabled"),
            New XAttribute("getScreentip", "getScreenTip"),
            New XAttribute("getSupertip", "getSuperTip"), "")
        ' The toggle's pressed state comes from getPressedArrows and clicks go to pressArrows. Its
        ' label, enabled state and tips come from the generic getLabel, getEnabled, getScreenTip
        ' and getSuperTip callbacks, which receive this control with id processArrows.
        xContent.Root.Add(xToggleButtonArrows)


        ' return the completed XML
        Return xContent.Document.ToString
    End Function

    ''' <summary>
    ''' Supplies the thumbnail for item index of a standard gallery. The XPath starts from any child
    ''' of the document root, descends through the culture element named by legacyCultureName, and
    ''' keeps objects whose category is the gallery id. Index 0 therefore maps to the first matching
    ''' object in document order, the same ordering getItemCountObjects counts.
    ''' </summary>
    Public Function getItemImageObjects(ByVal c As Microsoft.Office.Core.IRibbonControl, ByVal index As Integer) As stdole.IPictureDisp
        Try
            Dim node As XmlNode
            Dim chosenImage As String
            Dim xpath As String

            'begin with all nodes
            xpath = "*/qs:" & legacyCultureName & "/qs:objects/qs:object[qs:category='" & c.Id & "']"

            ' get the nth node
            node = xmlObjects.SelectNodes(xpath, nspmgrObjects).Item(index)

            ' An index beyond the matches makes Item return Nothing, so this line throws and
            ' control goes to the logging handler.
            chosenImage = node.SelectSingleNode("qs:thumbNail", nspmgrObjects).InnerText

            ' The thumbnail is a file name relative to the application's objects library folder.
            ' The Using block disposes the image once it is converted, which releases the file
            ' that Image.FromFile keeps open.
            Using thumbImage As Drawing.Image = Drawing.Image.FromFile(Globals.ThisAddIn.myHelpers.getApplicationPath() & My.Resources.objectsLibraryPath & "\" & chosenImage)
                Return imageConverter.GetIPictureDispFromPicture(thumbImage)
            End Using
        Catch ex As Exception
            Try
                ' Logging is wrapped in its own Try so a failing log writer cannot raise an
                ' exception out of a ribbon callback.
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex1 As Exception
                ' fail silently and continue.
            End Try

            ' Returning Nothing leaves that gallery item without an image instead of failing the
            ' whole gallery.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Gives the number of items in a standard gallery, using the same XPath as the image, supertip
    ''' and insert paths so their indexes line up. A missing culture element or an unknown category
    ''' gives 0 matches, and any error also yields 0, which shows an empty gallery.
    ''' </summary>
    Public Function getItemCountObjects(ByVal c As Microsoft.Office.Core.IRibbonControl) As Integer
        Try
            Dim xpath As String
            Dim nodeCount As Integer

            'begin with all nodes
            xpath = "*/qs:" & legacyCultureName & "/qs:objects/qs:object[qs:category='" & c.Id & "']"

            ' count them
            nodeCount = xmlObjects.SelectNodes(xpath, nspmgrObjects).Count

            Return nodeCount
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Supplies the hover text for item index from the object's qs:objectTitle. A missing node or
    ''' title throws and yields an empty string rather than an error.
    ''' </summary>
    Public Function getItemSupertipObjects(ByVal c As Microsoft.Office.Core.IRibbonControl, ByVal index As Integer) As String
        Try
            Dim node As XmlNode
            Dim xpath As String
            Dim thumbNailDescription As String

            'begin with all nodes
            xpath = "*/qs:" & legacyCultureName & "/qs:objects/qs:object[qs:category='" & c.Id & "']"

            ' get the nth node
            node = xmlObjects.SelectNodes(xpath, nspmgrObjects).Item(index)

            thumbNailDescription = node.SelectSingleNode("qs:objectTitle", nspmgrObjects).InnerText

            Return thumbNailDescription
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Gallery onAction handler. The gallery control arrives as c, and its Id is the category name
    ''' that insertObject uses to find the object. selectedIndex is the zero-based position matching
    ''' the image and count callbacks.
    ''' </summary>
    Public Sub insertObjectAction(ByVal c As IRibbonControl, ByVal selectedId As String, ByVal selectedIndex As Integer)
        Dim arguments As insertObjectArguments

        arguments.control = c
        arguments.id = selectedId
        arguments.index = selectedIndex

        insertObject(arguments)
    End Sub

    ''' <summary>
    ''' Inserts the chosen standard object by copying a shape from a source presentation into the
    ''' slide shown in the active window. Any failure is logged, and an undo point is registered in
    ''' every case.
    ''' </summary>
    Private Sub insertObject(ByVal arguments As insertObjectArguments)
        Try
            Dim presentationName As String
            Dim slideNumber As Integer
            Dim node As XmlNode
            Dim xpath As String
            Dim oSlides As Slides
            Dim presentationPath As String
            Dim oPPT As Presentation

            'begin with all nodes
            xpath = "*/qs:" & legacyCultureName & "/qs:objects/qs:object[qs:category='" & arguments.control.Id & "']"

            ' get the nth node
            node = xmlObjects.SelectNodes(xpath, nspmgrObjects).Item(arguments.index)
            presentationName = node.SelectSingleNode("qs:presentationName", nspmgrObjects).InnerText
            ' CInt throws on non-numeric slide text, which skips the insert but still logs the
            ' error and registers the undo point.
            slideNumber = CInt(node.SelectSingleNode("qs:slideNumber", nspmgrObjects).InnerText)

            ' ActivePresentation throws when no presentation is open, so that case reaches the
            ' handler before any source file is opened.
            oSlides = Globals.ThisAddIn.Application.ActivePresentation.Slides

            ' A slide number of 0 or less skips the insert without an error, though the undo point
            ' is still registered.
            If presentationName > "" And slideNumber > 0 Then
                ' The source file lives in the application's objects library folder.
                ' Presentations.Open is called as read-only, not untitled and without a window, so
                ' it stays hidden from the user.
                presentationPath = Globals.ThisAddIn.myHelpers.getApplicationPath() & My.Resources.objectsLibraryPath

                ' open presentation as readonly.
                oPPT = Globals.ThisAddIn.Application.Presentations.Open(presentationPath & "\" & presentationName, MsoTriState.msoTrue, MsoTriState.msoFalse, MsoTriState.msoFalse)
                ' This inner Try guarantees the source presentation is closed even when the copy
                ' or paste throws. The exception still reaches the outer handler for logging.
                Try

                ' Dimension for shape.
                Dim selectedShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing

                ' loop through the shapes on the selected slide
                For Each it As Microsoft.Office.Interop.PowerPoint.Shape In oPPT.Slides.Item(slideNumber).Shapes
                    ' Check the object is not a title.
                    If Not it Is oPPT.Slides.Item(slideNumber).Shapes.Title Then
                        ' The first shape in the slide's Shapes order that is not the title
                        ' placeholder is taken. A slide holding only a title leaves selectedShape
                        ' as Nothing, so nothing is pasted.
                        selectedShape = it
                        Exit For
                    End If
                Next

                ' Copy/Paste shape into object location.
                If Not selectedShape Is Nothing Then
                    ' Copy goes through the system clipboard, replacing whatever the user had
                    ' there. DoEvents lets pending messages be processed before the paste reads
                    ' the clipboard.
                    selectedShape.Copy()
                    System.Windows.Forms.Application.DoEvents()
                    ' The target is the slide shown in the active window's view, not a slide
                    ' chosen by number.
                    Dim oSlide As Microsoft.Office.Interop.PowerPoint.Slide = Globals.ThisAddIn.Application.ActiveWindow.View.Slide
                    Dim oPasted As Microsoft.Office.Interop.PowerPoint.ShapeRange
                    oPasted = oSlide.Shapes.Paste()
                    System.Windows.Forms.Application.DoEvents()
                    ' Passing True replaces the current selection, so only the pasted shapes end
                    ' up selected.
                    oPasted.Select(True)
                End If

                Finally
                    ' Closing the source after the paste leaves the pasted copy in the active
                    ' presentation.
                    oPPT.Close()
                End Try
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex1 As Exception
                ' fail silently and continue.
            End Try
        Finally
            ' register an undo point
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub
#End Region

#Region "Corporate Objects"
    ''' <summary>
    ''' Corporate gallery onAction handler; it packs the same arguments as insertObjectAction but
    ''' routes them to the corporate lookup.
    ''' </summary>
    Public Sub insertCorporateObjectAction(ByVal c As IRibbonControl, ByVal selectedId As String, ByVal selectedIndex As Integer)
        Dim arguments As insertObjectArguments

        arguments.control = c
        arguments.id = selectedId
        arguments.index = selectedIndex

        insertCorporateObject(arguments)
    End Sub

    ''' <summary>
    ''' Mirrors insertObject, but looks the object up in xmlCorporateObjects and opens source files
    ''' from the shared corporate objects folder. Its index must line up with
    ''' getItemCountCorporateObjects.
    ''' </summary>
    Private Sub insertCorporateObject(ByVal arguments As insertObjectArguments)
        Try
            Dim presentationName As String
            Dim slideNumber As Integer
            Dim node As XmlNode
            Dim xpath As String
            Dim oSlides As Slides
            Dim presentationPath As String
            Dim oPPT As Presentation

            'begin with all nodes
            xpath = "*/qs:" & legacyCultureName & "/qs:objects/qs:object[qs:category='" & arguments.control.Id & "']"

            ' get the nth node
            node = xmlCorporateObjects.SelectNodes(xpath, nspmgrObjects).Item(arguments.index)
            presentationName = node.SelectSingleNode("qs:presentationName", nspmgrObjects).InnerText
            slideNumber = CInt(node.SelectSingleNode("qs:slideNumber", nspmgrObjects).InnerText)

            oSlides = Globals.ThisAddIn.Application.ActivePresentation.Slides

            If presentationName > "" And slideNumber > 0 Then
                ' The folder is CommonApplicationData, then corporateAlsaLinFolder, then
                ' corporateObjectsFolder. The corporate thumbnails are read from this same folder.
                presentationPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & corporateAlsaLinFolder & "\" & corporateObjectsFolder

                ' open presentation as readonly.
                oPPT = Globals.ThisAddIn.Application.Presentations.Open(presentationPath & "\" & presentationName, MsoTriState.msoTrue, MsoTriState.msoFalse, MsoTriState.msoFalse)
                Try

                ' Dimension for shape.
                Dim selectedShape As Microsoft.Office.Interop.PowerPoint.Shape = Nothing

                ' loop through the shapes on the selected slide
                For Each it As Microsoft.Office.Interop.PowerPoint.Shape In oPPT.Slides.Item(slideNumber).Shapes
                    ' Check the object is not a title.
                    If Not it Is oPPT.Slides.Item(slideNumber).Shapes.Title Then
                        ' As in insertObject, the first non-title shape is chosen.
                        selectedShape = it
                        Exit For
                    End If
                Next

                ' Copy/Paste shape into object location.
                If Not selectedShape Is Nothing Then
                    ' Same clipboard copy, DoEvents and paste sequence as the standard insert.
                    selectedShape.Copy()
                    System.Windows.Forms.Application.DoEvents()
                    Dim oSlide As Microsoft.Office.Interop.PowerPoint.Slide = Globals.ThisAddIn.Application.ActiveWindow.View.Slide
                    Dim oPasted As Microsoft.Office.Interop.PowerPoint.ShapeRange
                    oPasted = oSlide.Shapes.Paste()
                    System.Windows.Forms.Application.DoEvents()
                    oPasted.Select(True)
                End If

                Finally
                    ' The source presentation is closed whether or not the paste succeeded.
                    oPPT.Close()
                End Try
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex1 As Exception
                ' fail silently and continue.
            End Try
        Finally
            ' register an undo point
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub

    ''' <summary>
    ''' Counts corporate items for a gallery using the same XPath as the corporate image, supertip
    ''' and insert paths. Any error yields 0.
    ''' </summary>
    Public Function getItemCountCorporateObjects(ByVal c As Microsoft.Office.Core.IRibbonControl) As Integer
        Try
            Dim xpath As String
            Dim nodeCount As Integer

            'begin with all nodes
            xpath = "*/qs:" & legacyCultureName & "/qs:objects/qs:object[qs:category='" & c.Id & "']"

            ' count them
            nodeCount = xmlCorporateObjects.SelectNodes(xpath, nspmgrObjects).Count

            Return nodeCount
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Corporate thumbnails are loaded from the shared corporate objects folder rather than the
    ''' application's library. A failure is logged and returns no image.
    ''' </summary>
    Public Function getItemImageCorporateObjects(ByVal c As Microsoft.Office.Core.IRibbonControl, ByVal index As Integer) As stdole.IPictureDisp
        Try
            Dim node As XmlNode
            Dim chosenImage As String
            Dim xpath As String

            'begin with all nodes
            xpath = "*/qs:" & legacyCultureName & "/qs:objects/qs:object[qs:category='" & c.Id & "']"

            ' get the nth node
            node = xmlCorporateObjects.SelectNodes(xpath, nspmgrObjects).Item(index)

            chosenImage = node.SelectSingleNode("qs:thumbNail", nspmgrObjects).InnerText

            Using thumbImage As Drawing.Image = Drawing.Image.FromFile(System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & corporateAlsaLinFolder & "\" & corporateObjectsFolder & "\" & chosenImage)
                Return imageConverter.GetIPictureDispFromPicture(thumbImage)
            End Using
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex1 As Exception
                ' fail silently and continue.
            End Try

            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Corporate hover text from qs:objectTitle; any failure yields an empty string.
    ''' </summary>
    Public Function getItemSupertipCorporateObjects(ByVal c As Microsoft.Office.Core.IRibbonControl, ByVal index As Integer) As String
        Try
            Dim node As XmlNode
            Dim xpath As String
            Dim thumbNailDescription As String

            'begin with all nodes
            xpath = "*/qs:" & legacyCultureName & "/qs:objects/qs:object[qs:category='" & c.Id & "']"

            ' get the nth node
            node = xmlCorporateObjects.SelectNodes(xpath, nspmgrObjects).Item(index)

            thumbNailDescription = node.SelectSingleNode("qs:objectTitle", nspmgrObjects).InnerText

            Return thumbNailDescription
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region

#Region "smartArrows"
    ''' <summary>
    ''' The toggle shows pressed only when the pane exists, is visible and ctpArrowsPressed is True.
    ''' A pane that exists but is hidden reports False even while the flag is set.
    ''' </summary>
    Public Function getPressedArrows(ByVal c As Microsoft.Office.Core.IRibbonControl) As Boolean
        Try
            ' Check if arrows Ctp exists, if it does, return the value of the arrows pressed setting.
            If Not Globals.ThisAddIn.ctpArrows Is Nothing Then
                Return Globals.ThisAddIn.ctpArrows.Visible And Globals.ThisAddIn.ctpArrowsPressed
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Both branches first remove any existing arrows pane. Removal errors are logged and never
    ''' stop the state change in Finally.
    ''' </summary>
    Public Sub pressArrows(ByVal c As Microsoft.Office.Core.IRibbonControl, ByVal pressed As Boolean)
        If pressed = True Then
            ' In the pressed branch, Finally always creates a fresh pane and sets the flag, even
            ' when removing the old pane failed.
            Try
                If Not Globals.ThisAddIn.ctpArrows Is Nothing Then
                    ' Remove the existing Ctp at the current location.
                    Globals.ThisAddIn.removeCtp(Globals.ThisAddIn.ctpArrows)
                End If
            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
                Catch ex1 As Exception
                    ' fail silently and continue.
                End Try
            Finally
                ' Create a new Ctp at the initial location.
                Globals.ThisAddIn.ctpArrows = Globals.ThisAddIn.createCtpArrows(280, True)
                ' Set the global status of arrows to pressed.
                Globals.ThisAddIn.ctpArrowsPressed = True
            End Try
        Else
            ' In the unpressed branch, only the existing pane is removed. ctpArrows keeps its
            ' reference here, and getPressedArrows reports False because the flag is cleared
            ' below.
            Try
                If Not Globals.ThisAddIn.ctpArrows Is Nothing Then
                    ' Remove the existing Ctp at the current location.
                    Globals.ThisAddIn.removeCtp(Globals.ThisAddIn.ctpArrows)
                End If
            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
                Catch ex1 As Exception
                    ' fail silently and continue.
                End Try
            Finally
                ' Clearing the flag in Finally ensures the toggle shows unpressed even when
                ' removing the pane threw.
                Globals.ThisAddIn.ctpArrowsPressed = False
            End Try
        End If
    End Sub
#End Region

#Region "Text box gallery"
    ''' <summary>
    ''' Builds the text box menu the same way as the objects menu, using ndlTextBoxCategories with
    ''' the TextBoxes callbacks. It has no corporate section, separators or toggle. The category
    ''' list is iterated without a Nothing check, so it must be loaded first.
    ''' </summary>
    Public Function getContentTextBoxes(ByVal control As Microsoft.Office.Core.IRibbonControl) As String
        ' Define the xml customUI.
        Dim xContent As System.Xml.Linq.XDocument = New System.Xml.Linq.XDocument
        Dim customNameSpace As System.Xml.Linq.XNamespace = "http://schemas.microsoft.com/office/2006/01/customui"

        ' This pattern is based upon the ContextMenus example from the following blog post:
        ' http://blogs.msdn.com/vsod/archive/2006/11/09/how-to-add-a-ribbon-context-menu.aspx and 
        ' CustomContextMenu example from the VSTO 2005 CODE SAMPLES.
        Dim documentFromObject As XDocument = New XDocument(New XDeclaration("1.0", Nothing, Nothing),
         New XElement(XName.Get("menu", "http://schemas.microsoft.com/office/2006/01/customui"),
         New XAttribute("xmlns", "http://schemas.microsoft.com/office/2006/01/customui"), ""))

        xContent = documentFromObject

        ' for each object category
        For Each categoryNode As XmlNode In ndlTextBoxCategories
            ' intialise the item counter
            Dim itemNumber As Integer = 0

            ' define the gallery
            Dim xGallery As XElement = New XElement(XName.Get("gallery", "http://schemas.microsoft.com/office/2006/01/customui"),
                New XAttribute("xmlns", "http://schemas.microsoft.com/office/2006/01/customui"),
            New XAttribute("id", categoryNode.SelectSingleNode("qs:name", nspmgrObjects).InnerText),
                New XAttribute("label", categoryNode.SelectSingleNode("qs:caption", nspmgrObjects).InnerText),
                New XAttribute("columns", categoryNode.SelectSingleNode("qs:icon", nspmgrObjects).InnerText),
                New XAttribute("rows", "5"),
                New XAttribute("getItemImage", "getItemImageTextBoxes"),
                New XAttribute("getItemCount", "getItemCountTextBoxes"),
                New XAttribute("getItemSupertip", "getItemSupertipTextBoxes"),
            New XAttribute("itemWidth", My.Settings.thumbNailWidth),
            New XAttribute("itemHeight", My.Settings.thumbNailHeight),
                New XAttribute("onAction", "insertTextBoxAction"))
            ' As with objects, the gallery id is the category's qs:name, which the text box
            ' callbacks receive as control.Id.
            xContent.Root.Add(xGallery)
            itemNumber = itemNumber + 1
        Next

        ' return the completed XML
        Return xContent.Document.ToString
    End Function

#End Region
End Class

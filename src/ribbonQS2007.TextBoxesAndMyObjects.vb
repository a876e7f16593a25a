' Ribbon callbacks for a PowerPoint add-in. They feed dynamic galleries from two XML documents: a
' library of text boxes under the application path, and the user's own objects under the Documents
' folder. Every gallery callback picks entries by matching each object's category text to the
' calling control's Id. It then uses Office's zero-based item index to get the thumbnail and
' title, or to copy that object's shapes from a source presentation onto the current slide through
' the clipboard. getContentMyObjects reloads xmlMyObjects from disk and builds the dynamic menu
' whose gallery Ids are the category names, so the MyObjects item callbacks read the document it
' last loaded. The remaining handlers save or manage user objects through dialogs, and add title
' or subtitle placeholders.
Imports Office = Microsoft.Office.Core
Imports System.Runtime.InteropServices
Imports System.Xml
Imports System.Reflection
Imports System.Windows.Forms.Application
Imports vb = Microsoft.VisualBasic

Partial Public Class ribbonQS2007
    Implements Office.IRibbonExtensibility
    ''' <summary>
    ''' Namespace URI given to elements created here and passed to the add and manage dialogs. It
    ''' must be the URI the qs prefix stands for in the loaded documents, or the qs: XPath queries
    ''' will not find the new nodes.
    ''' </summary>
    Private Const nameSpaceUri As String = "urn:pelviVio:alsaLin:basic:objects"

#Region "Insert textbox from XML library"
    ''' <summary>
    ''' Counts the objects whose qs:category text equals the control Id, under the current culture
    ''' element below the root. For a gallery with Id "arrows", every object with category "arrows"
    ''' is counted. An Id containing an apostrophe breaks the quoted XPath literal, and the Catch
    ''' then reports 0 items.
    ''' </summary>
    Public Function getItemCountTextBoxes(ByVal c As Office.IRibbonControl) As Integer
        Try
            Dim xPathQuery As String = "*/qs:" + legacyCultureName + "/qs:objects/qs:object[qs:category='" + c.Id + "']"
            Dim intExtensionCount As Integer = xmlTextBoxes.SelectNodes(xPathQuery, nspmgrObjects).Count
            Return intExtensionCount              ' return number of objects
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Office calls this with a zero-based index for each item. If the index is outside the node
    ''' list, Item returns Nothing and the following SelectSingleNode throws, so the item gets no
    ''' image.
    ''' </summary>
    Public Function getItemImageTextBoxes(ByVal c As Office.IRibbonControl, ByVal index As Integer) As stdole.IPictureDisp
        Try
            Dim xPathQuery As String = "*/qs:" + legacyCultureName + "/qs:objects/qs:object[qs:category='" + c.Id + "']"
            ' Convert to node list and jump to correct index
            Dim selectedObjectNode As XmlNode = xmlTextBoxes.SelectNodes(xPathQuery, nspmgrObjects).Item(index)
            ' Get the filename 
            Dim thumbNailFileName = selectedObjectNode.SelectSingleNode("qs:thumbNail", nspmgrObjects).InnerText
            ' Return the IPictureDisp
            Using thumbNail As Image = Image.FromFile(Globals.ThisAddIn.myHelpers.getApplicationPath() + My.Resources.textBoxesLibraryPath + "\" + thumbNailFileName)
                ' The Image is disposed when the Using block ends, after the conversion call has
                ' returned.
                Return imageConverter.GetIPictureDispFromPicture(thumbNail)
            End Using
        Catch ex As Exception
            Try
                ' Logging has its own Try so that a failing log writer cannot raise an exception
                ' out of a ribbon callback.
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' The item supertip is the object's qs:objectTitle text. A missing node or a bad index gives
    ''' an empty tooltip instead of an error.
    ''' </summary>
    Public Function getItemSupertipTextBoxes(ByVal c As Office.IRibbonControl, ByVal index As Integer) As String
        Try
            Dim xPathQuery As String = "*/qs:" + legacyCultureName + "/qs:objects/qs:object[qs:category='" + c.Id + "']"
            ' Convert to node list and jump to correct index
            Dim selectedObjectNode As XmlNode = xmlTextBoxes.SelectNodes(xPathQuery, nspmgrObjects).Item(index)
            Dim retval As String = selectedObjectNode.SelectSingleNode("qs:objectTitle", nspmgrObjects).InnerText
            Return retval
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Gallery onAction handler: Office passes the selected item's Id and zero-based index, which
    ''' are packed into one argument object for insertTextBox.
    ''' </summary>
    Public Sub insertTExtBoxAction(c As Office.IRibbonControl, ByVal selectedId As String, ByVal selectedIndex As Integer)
        Dim arguments As New insertObjectArguments
        arguments.control = c
        arguments.id = selectedId
        arguments.index = selectedIndex
        insertTextBox(arguments)

    End Sub

    ''' <summary>
    ''' Runs the same XPath query as the count and image callbacks, so the index chosen in the
    ''' gallery picks the same node, in document order.
    ''' </summary>
    Private Sub insertTextBox(ByVal arguments As insertObjectArguments)
        Try
            Dim xPathQuery As String = "*/qs:" + legacyCultureName + "/qs:objects/qs:object[qs:category='" + arguments.control.Id + "']"
            ' Convert to node list and jump to correct index
            Dim selectedObjectNode As XmlNode = xmlTextBoxes.SelectNodes(xPathQuery, nspmgrObjects).Item(arguments.index)
            ' Get the filename 
            Dim presentationName = selectedObjectNode.SelectSingleNode("qs:presentationName", nspmgrObjects).InnerText
            ' The slide number text is converted implicitly to Integer. Non-numeric text throws
            ' InvalidCastException, which is logged, and nothing is inserted.
            Dim slideNo As Integer = selectedObjectNode.SelectSingleNode("qs:slideNumber", nspmgrObjects).InnerText
            Dim slides As PowerPoint.Slides = Globals.ThisAddIn.Application.ActivePresentation.Slides
            ' Insertion only goes ahead when a source presentation name is present and the 1-based
            ' slide number is positive.
            If presentationName > "" And slideNo > 0 Then
                Dim libraryPath As String = Globals.ThisAddIn.myHelpers.getApplicationPath() + My.Resources.textBoxesLibraryPath
                ' Opens the library presentation read-only and without a window, so the user never
                ' sees the source file.
                Dim myPresentation = Globals.ThisAddIn.Application.Presentations.Open(libraryPath + "\" + presentationName, Office.MsoTriState.msoTrue, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse)
                ' The inner Try makes sure the source presentation is closed even if a copy or
                ' paste throws. The error still reaches the outer Catch.
                Try
                ' Shapes are moved one at a time through the clipboard, which replaces whatever
                ' the user had copied.
                For Each oldShape As PowerPoint.Shape In myPresentation.Slides(slideNo).Shapes
                    ' Skip the title of the source slide
                    If Not oldShape Is myPresentation.Slides(slideNo).Shapes.Title Then
                        ' DoEvents after Copy and after Paste gives the message loop a turn
                        ' between clipboard operations.
                        oldShape.Copy()
                        System.Windows.Forms.Application.DoEvents()
                        ' The target is read from the active window on each pass. If that view
                        ' holds no slide, the access throws and the rest of the shapes are
                        ' skipped.
                        Dim targetSlide As PowerPoint.Slide = Globals.ThisAddIn.Application.ActiveWindow.View.Slide
                        targetSlide.Shapes.Paste()
                        System.Windows.Forms.Application.DoEvents()
                    End If
                Next
                Finally
                ' close presentation
                myPresentation.Close()
                End Try
            End If
        Catch ex As Exception
            ' Failures are only logged; the user sees no message.
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try
        Finally
            ' registerUndo is in the Finally block, so it runs after every attempt, including ones
            ' that inserted nothing or failed.
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub
#End Region

#Region "Insert object from MyObjects"
    ''' <summary>
    ''' Builds the dynamicMenu content for the user's objects. It reloads the XML file from
    ''' Documents on every call, then returns customUI menu XML, or Nothing if anything fails.
    ''' </summary>
    Public Function getContentMyObjects(ByVal control As Office.IRibbonControl) As String
        Try
            Dim filePath = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + My.Resources.myAlsaLinFolder + "\" + My.Resources.myObjectsFolder + "\" + My.Resources.myObjectsXMLDoc
            xmlMyObjects.Load(filePath)
            ndlMyObjectsCategories = xmlMyObjects.SelectNodes(queryStringCategories, nspmgrObjects)

            ' With no categories, a default category is built in memory from settings and
            ' resources, so the menu still has one gallery. This method does not save it to disk.
            If ndlMyObjectsCategories.Count = 0 Then
                ' Add myobjects category to text box xml document
                '<category>
                '	<caption>Mina_objekt</caption>
                '	<name>myobjectscategory</name>
                '	<toolTip>laboriasm</toolTip>
                '	<icon>5</icon>
                '</category>
                Dim xnodeCategories As XmlNode = xmlMyObjects.SelectSingleNode("*//qs:categories", nspmgrObjects)
                ' CreateNode with the qualified name "qs:category" and nameSpaceUri gives the
                ' element the qs prefix and the namespace the queries expect.
                Dim xnodeCategory As XmlNode
                xnodeCategory = xmlMyObjects.CreateNode(XmlNodeType.Element, "qs:category", nameSpaceUri)
                Dim xnodeName As XmlNode
                xnodeName = xmlMyObjects.CreateNode(XmlNodeType.Element, "qs:name", nameSpaceUri)
                xnodeName.InnerText = My.Settings.myObjectsEmptyCategoryName
                Dim xnodeCaption As XmlNode
                xnodeCaption = xmlMyObjects.CreateNode(XmlNodeType.Element, "qs:caption", nameSpaceUri)
                xnodeCaption.InnerText = My.Resources.myObjectsEmptyCategoryCaption
                Dim xnodeToolTip As XmlNode
                xnodeToolTip = xmlMyObjects.CreateNode(XmlNodeType.Element, "qs:toolTip", nameSpaceUri)
                xnodeToolTip.InnerText = ""
                Dim xnodeIcon As XmlNode
                xnodeIcon = xmlMyObjects.CreateNode(XmlNodeType.Element, "qs:icon", nameSpaceUri)
                xnodeIcon.InnerText = My.Settings.thumbNailColumnsCount
                xnodeCategory.AppendChild(xnodeCaption)
                xnodeCategory.AppendChild(xnodeName)
                xnodeCategory.AppendChild(xnodeToolTip)
                xnodeCategory.AppendChild(xnodeIcon)
                ' If the document has no categories element, xnodeCategories is Nothing and this
                ' throws, so the method returns Nothing and the menu stays empty.
                xnodeCategories.AppendChild(xnodeCategory)
            End If
            ' The categories are queried again so that a category just added is included in the
            ' count and loop below.
            ndlMyObjectsCategories = xmlMyObjects.SelectNodes(queryStringCategories, nspmgrObjects)

            Dim doc As XDocument = New XDocument()
            ' The customUI 2006 namespace that Office needs on the returned dynamic menu markup.
            Dim ns As XNamespace = "http://schemas.microsoft.com/office/2006/01/customui"

            ' Define which extension node to start with (can be changed for addin developer to include static gallery for first object category)
            Dim startIntExt As Integer = 0

            ' With more than one category, the first category (index 0) gets no gallery. For
            ' example, three categories produce galleries for indices 1 and 2 only. With exactly
            ' one category, that category is shown.
            If ndlMyObjectsCategories.Count > 1 Then
                startIntExt = 1
            End If

            ' Replaces the empty document created above with one that carries an XML 1.0
            ' declaration.
            doc = New XDocument( _
              New XDeclaration("1.0", Nothing, Nothing), _
              Nothing)

            doc.Add( _
              New XElement(ns + "menu"))

            ' Each gallery's id is the category's qs:name. That id comes back as control.Id in the
            ' MyObjects callbacks, where it is matched against qs:category. The callback attribute
            ' values must match public method names in this class.
            For i As Integer = startIntExt To ndlMyObjectsCategories.Count - 1
                Dim selectedObject As XmlNode = ndlMyObjectsCategories.Item(i)
                doc.Root.Add( _
                  New XElement(ns + "gallery", _
                    New XAttribute("id", selectedObject.SelectSingleNode("qs:name", nspmgrObjects).InnerText), _
                    New XAttribute("label", selectedObject.SelectSingleNode("qs:caption", nspmgrObjects).InnerText), _
                    New XAttribute("columns", My.Settings.thumbNailColumnsCount), _
                    New XAttribute("rows", "5"), _
                    New XAttribute("getItemImage", "getItemImageMyObjects"), _
                    New XAttribute("getItemCount", "getItemCountMyObjects"), _
                    New XAttribute("getItemSupertip", "getItemSupertipMyObjects"), _
                    New XAttribute("getItemHeight", "getItemHeightMyObjects"), _
                    New XAttribute("getItemWidth", "getItemWidthMyObjects"), _
                    New XAttribute("onAction", "insertMyObjectAction") _
                ))
            Next


            ' Add special button group
            doc.Root.Add( _
                   New XElement(ns + "menuSeparator", _
                   New XAttribute("id", "mSep2") _
               ))

            ' Add save object button
            doc.Root.Add( _
                  New XElement(ns + "button", _
                    New XAttribute("id", "saveMarkedObject"), _
                    New XAttribute("label", My.Resources.saveMyObjectLabel), _
                    New XAttribute("onAction", "saveMarkedObjectAction") _
                ))

            ' Add show objects taskpane
            doc.Root.Add( _
                  New XElement(ns + "button", _
                    New XAttribute("id", "showObjectsTaspPane"), _
                    New XAttribute("label", My.Resources.manageMyObjectsLabel), _
                    New XAttribute("onAction", "showObjectsTaspPaneAction") _
                ))
            ' Returns the serialized menu. Any exception above yields Nothing instead.
            Dim str As String = doc.Document.ToString
            Return str
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same category query as the text box library, but run against the user's document that
    ''' getContentMyObjects loaded.
    ''' </summary>
    Public Function getItemCountMyObjects(ByVal c As Office.IRibbonControl) As Integer
        Try
            Dim xPathQuery As String = "*/qs:" + legacyCultureName + "/qs:objects/qs:object[qs:category='" + c.Id + "']"
            Dim intExtensionCount As Integer = xmlMyObjects.SelectNodes(xPathQuery, nspmgrObjects).Count
            Return intExtensionCount              ' return number of objects
        Catch ex As Exception
            Return 0
        End Try

    End Function

    Public Function getItemImageMyObjects(ByVal c As Office.IRibbonControl, ByVal index As Integer) As stdole.IPictureDisp
        Try
            Dim xPathQuery As String = "*/qs:" + legacyCultureName + "/qs:objects/qs:object[qs:category='" + c.Id + "']"
            ' Convert to node list and jump to correct index
            Dim selectedObjectNode As XmlNode = xmlMyObjects.SelectNodes(xPathQuery, nspmgrObjects).Item(index)
            ' Get the filename 
            Dim thumbNailFileName = selectedObjectNode.SelectSingleNode("qs:thumbNail", nspmgrObjects).InnerText
            ' User thumbnails are resolved relative to the Documents folder, not the application
            ' path used for the library.
            Dim appPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + thumbNailFileName
            Using thumbNail As Image = Image.FromFile(appPath)
                Return imageConverter.GetIPictureDispFromPicture(thumbNail)
            End Using
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Every item uses the same fixed height from settings; the width callback below works the same
    ''' way.
    ''' </summary>
    Public Function getItemHeightMyObjects(ByVal c As Office.IRibbonControl) As Integer
        Return My.Settings.thumbNailHeight
    End Function

    Public Function getItemWidthMyObjects(ByVal c As Office.IRibbonControl) As Integer
        Return My.Settings.thumbNailWidth
    End Function

    Public Function getItemSupertipMyObjects(ByVal c As Office.IRibbonControl, ByVal index As Integer) As String
        Try
            Dim xPathQuery As String = "*/qs:" + legacyCultureName + "/qs:objects/qs:object[qs:category='" + c.Id + "']"
            ' Convert to node list and jump to correct index
            Dim selectedObjectNode As XmlNode = xmlMyObjects.SelectNodes(xPathQuery, nspmgrObjects).Item(index)
            Dim retval As String = selectedObjectNode.SelectSingleNode("qs:objectTitle", nspmgrObjects).InnerText
            Return retval
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Saving needs an active presentation and a shape selection; otherwise a message is shown. The
    ''' dialog receives the shared document, URI and namespace manager, so any nodes it adds go into
    ''' the in-memory xmlMyObjects. The bare Catch hides any error without logging.
    ''' </summary>
    Public Sub saveMarkedObjectAction(c As Office.IRibbonControl)
        Try
            ' Only proceed if there is an active presentation
            If Globals.ThisAddIn.myHelpers.checkForActivePresentation Then
                ' Check so that shapes are marked
                Dim objSel As PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
                If objSel.Type <> PowerPoint.PpSelectionType.ppSelectionShapes Then
                    MsgBox(My.Resources.msgNoShapeSelectedError, MsgBoxStyle.Information, My.Application.Info.Title)
                    Exit Sub
                End If
                'Add item to myobject category
                Dim addToMyObjects As addObjectToMyObjects
                addToMyObjects = New addObjectToMyObjects(xmlMyObjects, nameSpaceUri, nspmgrObjects)
                addToMyObjects.ShowDialog()

            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same packing as insertTExtBoxAction, but passed to insertMyObject.
    ''' </summary>
    Public Sub insertMyObjectAction(c As Office.IRibbonControl, ByVal selectedId As String, ByVal selectedIndex As Integer)
        Dim arguments As New insertObjectArguments
        arguments.control = c
        arguments.id = selectedId
        arguments.index = selectedIndex
        insertMyObject(arguments)
    End Sub

    ''' <summary>
    ''' Differs from insertTextBox in three ways: the source presentation is under Documents, the
    ''' stored number is used as a slide ID rather than a position, and every shape is copied,
    ''' including the title.
    ''' </summary>
    Private Sub insertMyObject(ByVal arguments As insertObjectArguments)
        Try
            Dim xPathQuery As String = "*/qs:" + legacyCultureName + "/qs:objects/qs:object[qs:category='" + arguments.control.Id + "']"
            ' Convert to node list and jump to correct index
            Dim selectedObjectNode As XmlNode = xmlMyObjects.SelectNodes(xPathQuery, nspmgrObjects).Item(arguments.index)
            ' Get the filename 
            Dim presentationName = selectedObjectNode.SelectSingleNode("qs:presentationName", nspmgrObjects).InnerText
            Dim slideNo As Integer = selectedObjectNode.SelectSingleNode("qs:slideNumber", nspmgrObjects).InnerText
            Dim slides As PowerPoint.Slides = Globals.ThisAddIn.Application.ActivePresentation.Slides
            ' Slide IDs are positive, so a stored value of 0 or less skips insertion.
            If presentationName > "" And slideNo > 0 Then
                ' We need to open the presentation here to get hold of the slideId to be able to get the shapeID later
                Dim templatePath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                Dim myPresentation = Globals.ThisAddIn.Application.Presentations.Open(templatePath + "\" + presentationName, Office.MsoTriState.msoTrue, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse)
                Try
                ' Unlike insertTextBox, the target slide is read once, before any shape is pasted.
                Dim targetSlide As PowerPoint.Slide = Globals.ThisAddIn.Application.ActiveWindow.View.Slide
                ' FindBySlideID throws if the ID is not in the source presentation. The Finally
                ' still closes the file, and the outer Catch logs the error.
                For Each oldShape As PowerPoint.Shape In myPresentation.Slides.FindBySlideID(slideNo).Shapes
                    oldShape.Copy()
                    System.Windows.Forms.Application.DoEvents()
                    Dim newShapeRange As PowerPoint.ShapeRange = targetSlide.Shapes.Paste()
                    System.Windows.Forms.Application.DoEvents()
                    ' Select with Replace set to msoTrue replaces the current selection each time,
                    ' so only the last pasted shape range stays selected.
                    newShapeRange.Select(Office.MsoTriState.msoTrue)
                Next
                Finally
                ' close presentation
                myPresentation.Close()
                End Try
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try
        Finally
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the manage dialog on the shared in-memory document; exceptions are discarded without a
    ''' message or log entry.
    ''' </summary>
    Public Sub showObjectsTaspPaneAction(c As Office.IRibbonControl)
        Try
            Dim showMyObjects As manageMyObjects
            showMyObjects = New manageMyObjects(xmlMyObjects, nameSpaceUri, nspmgrObjects)
            showMyObjects.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Insert static placeholder"
    ''' <summary>
    ''' Ensures the current slide's layout has a title placeholder, then passes the slide to
    ''' resetSlide. Because the placeholder is added to the CustomLayout, every slide using that
    ''' layout is affected.
    ''' </summary>
    Public Sub insertTitleAction(c As Office.IRibbonControl)
        If Globals.ThisAddIn.myHelpers.checkForActivePresentation Then
            ' This exit happens before the Try, so registerUndo is not called when the view is
            ' rejected.
            If proofCorrectView(Globals.ThisAddIn.Application.ActiveWindow) = False Then
                MsgBox(My.Resources.msgInvalidViewForElement, MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
                Exit Sub
            Else
                Dim s As PowerPoint.Slide = Nothing
                Try
                    ' TryCast gives Nothing instead of throwing when the view does not hold a
                    ' slide; the Else branch then reports that no slide is selected.
                    s = TryCast(Globals.ThisAddIn.Application.ActiveWindow.View.Slide, PowerPoint.Slide)
                    ' Check for/Warn about design change
                    Dim correctTemplate As Boolean = Globals.ThisAddIn.myHelpers.checkForCorrectTemplate(Globals.ThisAddIn.Application.ActivePresentation)
                    ' The design warning is modal and only informs the user; insertion continues
                    ' after it is closed.
                    If Globals.ThisAddIn.warningState And Not correctTemplate Then
                        Dim newWarningForm As New designWarning()
                        newWarningForm.ShowDialog()
                    End If
                    If Not s Is Nothing Then
                        ' HasTitle is a tri-state value, so anything other than msoTrue counts as
                        ' having no title.
                        If s.CustomLayout.Shapes.HasTitle <> Office.MsoTriState.msoTrue Then
                            s.CustomLayout.Shapes.AddPlaceholder(PowerPoint.PpPlaceholderType.ppPlaceholderTitle)
                        End If
                        resetSlide(s)
                    Else
                        MsgBox(My.Resources.msgNoSlideSelectedError)
                    End If
                Catch ex As Exception
                    Try
                        Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                    Catch
                    End Try
                Finally
                    Globals.ThisAddIn.myHelpers.registerUndo()
                End Try
            End If
        Else
            MsgBox(My.Resources.msgNoPresentationError)
        End If

    End Sub

    ''' <summary>
    ''' Checks the presentation and view, then delegates to insertSubTitle. Unlike
    ''' insertTitleAction, this handler calls no registerUndo itself, and the invalid-view exit sits
    ''' inside the Try.
    ''' </summary>
    Public Sub insertSubTitleAction(c As Office.IRibbonControl)
        If Globals.ThisAddIn.myHelpers.checkForActivePresentation Then
            Try
                If proofCorrectView(Globals.ThisAddIn.Application.ActiveWindow) = False Then
                    MsgBox(My.Resources.msgInvalidViewForElement, MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
                    Exit Sub
                Else
                    insertSubTitle()
                End If
            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch
                End Try
            End Try

        Else
            MsgBox(My.Resources.msgNoPresentationError)
        End If

    End Sub

#End Region

End Class

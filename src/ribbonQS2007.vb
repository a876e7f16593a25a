Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports O = Microsoft.Office.Core
Imports System.Xml

<System.Runtime.InteropServices.ComVisible(True)> _
Partial Public Class ribbonQS2007
    Implements Microsoft.Office.Core.IRibbonExtensibility
    Friend ribbon As Microsoft.Office.Core.IRibbonUI
    Friend angles(4) As String

    Friend counterForArrows As Int32 = 0
    Friend counterForCorners As Int32 = 0
    Friend procShowHelp As System.Diagnostics.Process

    'NEW APPROACH FOR COPY & PASTE PICTURES :
    Private mWithWarning As Boolean

    'define objects used to keep the information of picture, objects and textboxes libraries
    Private xmlObjects As New XmlDocument
    Private xmlPictures As New XmlDocument
    Private xmlTextBoxes As New XmlDocument
    'objects used for corporate libraries
    Private xmlCorporateObjects As New XmlDocument
    Private xmlCorporatePictures As New XmlDocument
    Private xmlMyObjects As New XmlDocument

    'define objects used for navigation in the libraries (objects and pictures library)
    Private nspmgrObjects As XmlNamespaceManager
    Private nspmgrPictures As XmlNamespaceManager

    Private legacyCultureName As String
    Private uiCultureName As String
    Private queryStringCategories As String
    'nodelists for the categories
    Private ndlObjectCategories, ndlPictureCategories As XmlNodeList
    Private ndlCorporateObjectCategories, ndlCorporatePictureCategories As XmlNodeList
    Private ndlMyObjectsCategories As XmlNodeList
    Private ndlTextBoxCategories As XmlNodeList

    Friend slideBrowser As slideBrowser
    Friend ie As SHDocVw.InternetExplorer

    Public Sub New()
        ' The split replaces the array declared with five elements, so its length follows the
        ' number of ;-separated entries in arrowAngles.
        angles = My.Settings.arrowAngles.Split(";"c)
    End Sub

    Public Function GetCustomUI(ByVal ribbonID As String) As String Implements IRibbonExtensibility.GetCustomUI
        ' Returning an empty string gives Office no custom UI, so the ribbon and its callbacks
        ' only exist while globalLicenseDays is 0 or more.
        If Globals.ThisAddIn.globalLicenseDays > -1 Then
            Return GetResourceText("FenneRix.ribbonQS2007.xml")
        Else
            Return ""
        End If
    End Function

    Public Sub Ribbon_Load(ByVal ribbonUI As Microsoft.Office.Core.IRibbonUI)
        'this code prepairs the existing XML of myObjects, if it is
        'not available yet, it is just created and saved as an new file
        Try
            Me.ribbon = ribbonUI
            'The idea is that the ribbon is only populated if there is a valid license

            'supporting local language in xml : TWO LETTERS for language name + culture used during template image selection
            legacyCultureName = Globals.ThisAddIn.legacyTemplateCulture.TwoLetterISOLanguageName
            uiCultureName = Globals.ThisAddIn.uiCulture.TwoLetterISOLanguageName

            ' A fresh document is used on each load, so the skeleton is never appended to a
            ' document that already has content.
            xmlMyObjects = New XmlDocument
            'determin path
            Dim filePath As String _
            = My.Computer.FileSystem.SpecialDirectories.MyDocuments _
            & "\" & My.Resources.myAlsaLinFolder _
            & "\" & My.Resources.myObjectsFolder _
            & "\" & My.Resources.myObjectsXMLDoc
            'check if this file exists ... 
            Dim fileXmlMyObjects As New IO.FileInfo(filePath)
            ' An existing file is never rewritten, even if it has no element for the current
            ' language. Only a missing file gets the empty skeleton with one placeholder category.
            If Not fileXmlMyObjects.Exists Then
                'first create an XML file, so we can read it afterwards
                'afterwards append node by node
                Dim xmlProcessingIntruction As XmlProcessingInstruction _
                        = xmlMyObjects.CreateProcessingInstruction("xml", "version='1.0'")
                xmlMyObjects.AppendChild(xmlProcessingIntruction)
                'create the root-element and all dependent nodes (for structure only)
                Dim newNode As XmlNode
                Dim newNodeRoot As XmlNode _
                    = xmlMyObjects.CreateNode(XmlNodeType.Element, "qs:objectLibrary", nameSpaceUri)
                Dim newLanguageNode As XmlNode _
                    = xmlMyObjects.CreateNode(XmlNodeType.Element, "qs:" & legacyCultureName, nameSpaceUri)
                Dim newCategoriesNode As XmlNode _
                    = xmlMyObjects.CreateNode(XmlNodeType.Element, "qs:categories", nameSpaceUri)
                Dim newCategoryNode As XmlNode _
                    = xmlMyObjects.CreateNode(XmlNodeType.Element, "qs:category", nameSpaceUri)
                Dim newNameTagNode As XmlNode = xmlMyObjects.CreateNode(XmlNodeType.Element, "qs:name", nameSpaceUri)
                newNameTagNode.InnerText = My.Settings.myObjectsEmptyCategoryName
                Dim newCaptionNode As XmlNode = xmlMyObjects.CreateNode(XmlNodeType.Element, "qs:caption", nameSpaceUri)
                newCaptionNode.InnerText = My.Resources.myObjectsEmptyCategoryCaption
                Dim newIconNode As XmlNode = xmlMyObjects.CreateNode(XmlNodeType.Element, "qs:icon", nameSpaceUri)
                ' The icon element takes the thumbNailColumnsCount setting as its text.
                newIconNode.InnerText = My.Settings.thumbNailColumnsCount.ToString
                'assemble the nodes in the correct structure
                newCategoryNode.AppendChild(newCaptionNode)
                newCategoryNode.AppendChild(newNameTagNode)
                newCategoryNode.AppendChild(newIconNode)
                newCategoriesNode.AppendChild(newCategoryNode)
                newLanguageNode.AppendChild(newCategoriesNode)
                newNode = xmlMyObjects.CreateNode(XmlNodeType.Element, "qs:objects", nameSpaceUri)
                'no child objects, since the XML should be empty at this stage
                newLanguageNode.AppendChild(newNode)
                newNodeRoot.AppendChild(newLanguageNode)
                'now append the root node
                xmlMyObjects.AppendChild(newNodeRoot)
                'save the file
                xmlMyObjects.Save(fileXmlMyObjects.FullName)
            End If

        Catch ex As Exception
            ' A failure while logging is swallowed too, so Ribbon_Load never throws back into
            ' Office. Each library block below has its own Try, so one failed library does not
            ' stop the others from loading.
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex1 As Exception
                'No catch necessairy ...
            End Try
        End Try
        'now that the file exists, start with gathering the information

        'The XML with images of the picture-library is only needed 
        'later, when the user adds a new picture
        Try
            'get the information from the XML documents for the demo-libraries
            'the xmlPictures is only needed later, when the user adds a new picture
            Dim pathObj As String _
             = Globals.ThisAddIn.myHelpers.getApplicationPath() _
             & "\" & My.Resources.objectsLibraryPath _
             & "\" & My.Resources.objectsXmlDoc
            xmlObjects.Load(pathObj)
            nspmgrObjects = New XmlNamespaceManager(xmlObjects.NameTable)
            nspmgrObjects.AddNamespace("qs", nameSpaceUri)
            queryStringCategories = "*/qs:" & legacyCultureName & "/qs:categories/qs:category"
            ndlObjectCategories = xmlObjects.SelectNodes(queryStringCategories, nspmgrObjects)

        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex1 As Exception

            End Try
        End Try

        'check for corporate libraries
        'Get the node list for all categories of the corporate templates and do not 
        'care about successor de-/activation of corporate libraries, because this 
        'is done by the ribbon (this code only runs once). Do not show errors, if
        'the check fails and only create the node list, if the expected file 
        'exists.
        Try
            Dim commonFilePathObjs As String _
                = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) _
                & "\" & My.Resources.corporateAlsaLinFolder _
                & "\" & My.Resources.corporateObjectsFolder _
                & "\" & My.Resources.corporateObjectsXmlDoc
            Dim fileXmlCorporateObjects As New IO.FileInfo(commonFilePathObjs)
            ' Corporate libraries are optional. When the file is missing, the node list stays
            ' Nothing, and code reading it has to allow for that.
            If fileXmlCorporateObjects.Exists Then
                xmlCorporateObjects.Load(fileXmlCorporateObjects.FullName)
                queryStringCategories = "*/qs:" & legacyCultureName & "/qs:categories/qs:category"
                ' The prefix qs comes from nspmgrObjects, built in the block above, so this query
                ' only works if that block got as far as AddNamespace.
                ndlCorporateObjectCategories = xmlCorporateObjects.SelectNodes(queryStringCategories, nspmgrObjects)
            End If

        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex1 As Exception

            End Try
        End Try

        Try
            Dim commonFilePathPics As String _
                = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) _
                & "\" & My.Resources.corporateAlsaLinFolder _
                & "\" & My.Resources.corporatePicturesFolder _
                & "\" & My.Resources.corporatePicturesXmlDoc
            Dim fileXmlCorporatePictures As New IO.FileInfo(commonFilePathPics)
            If fileXmlCorporatePictures.Exists Then
                xmlCorporatePictures.Load(fileXmlCorporatePictures.FullName)
                nspmgrPictures = New XmlNamespaceManager(xmlCorporatePictures.NameTable)
                nspmgrPictures.AddNamespace("qs", nameSpaceUri)
                queryStringCategories = "*/qs:" & legacyCultureName & "/qs:categories/qs:category"
                ' This uses nspmgrPictures to resolve the qs prefix, so it only selects nodes once
                ' a prefix mapping exists there.
                ndlCorporatePictureCategories = xmlCorporatePictures.SelectNodes(queryStringCategories, nspmgrPictures)
            End If

        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex1 As Exception

            End Try
        End Try

        Try
            Dim pathObj As String _
             = Globals.ThisAddIn.myHelpers.getApplicationPath() _
             & "\" & My.Resources.textBoxesLibraryPath _
             & "\" & My.Resources.textBoxesXmlDoc
            xmlTextBoxes.Load(pathObj)
            ' This query reuses queryStringCategories and nspmgrObjects from the objects block
            ' above, so the textbox file must have the same qs namespace and
            ' language/categories/category layout.
            ndlTextBoxCategories = xmlTextBoxes.SelectNodes(queryStringCategories, nspmgrObjects)
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex1 As Exception

            End Try
        End Try
    End Sub


    Public Sub newPresentation(ByVal c As IRibbonControl)
        Try
            ' With no window open, ActiveWindow throws. That is logged and the new presentation is
            ' still created.
            Dim selection As Microsoft.Office.Interop.PowerPoint.Selection _
                = Globals.ThisAddIn.Application.ActiveWindow.Selection
            selection.Unselect()
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex1 As Exception

            End Try
        End Try
        Try
            Dim pathString As String = Globals.ThisAddIn.myHelpers.getApplicationPath()

            Dim pptPres As PowerPoint.Presentation = _
                Globals.ThisAddIn.Application.Presentations.Add(O.MsoTriState.msoTrue)

            pptPres.ApplyTemplate(pathString & My.Resources.templateFullName)
            ' Slide indexes and layout indexes are 1-based. The first slide is created on the
            ' first custom layout.
            pptPres.Slides.AddSlide(1, pptPres.SlideMaster.CustomLayouts.Item(1))

            pptPres.SlideMaster.HeadersFooters.SlideNumber.Visible = O.MsoTriState.msoTrue

            ' The loop starts at 2, so layout 1, which the first slide uses, gets no explicit
            ' slide-number setting. Only DisplayOnTitleSlide below governs it.
            For index = 2 To pptPres.SlideMaster.CustomLayouts.Count
                Dim customLayout As PowerPoint.CustomLayout _
                    = pptPres.SlideMaster.CustomLayouts.Item(index)
                customLayout.HeadersFooters.SlideNumber.Visible = O.MsoTriState.msoTrue
            Next
            pptPres.SlideMaster.HeadersFooters.DisplayOnTitleSlide = O.MsoTriState.msoFalse

            Dim placeHolderShape As PowerPoint.Shape = _
                getShapeByNameTag(pptPres.SlideMaster, My.Settings.guidLinesShapeNameTagValue)
            ' getShapeByNameTag may find no shape. In that case nothing is deleted.
            If Not placeHolderShape Is Nothing Then
                placeHolderShape.Delete()
            End If

            pptPres.Application.ActiveWindow.View.GotoSlide(1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.ProductName)
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex1 As Exception

            End Try
        Finally
            ' The undo registration runs whether or not building the presentation failed.
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub


    Public Sub applyDesign(ByVal c As IRibbonControl)
        'this method is only perfomed after specifically calling it from the ribbon,
        'independed if the template is available or not
        'if no template has been applied yet, apply it!
        If Globals.ThisAddIn.myHelpers.checkForActivePresentation Then
            Try
                Dim activePres As PowerPoint.Presentation _
                    = Globals.ThisAddIn.Application.ActivePresentation
                ' The theme and the master's header and footer flags are only changed when the
                ' design name differs. The layout and slide settings below run every time.
                If Not activePres.SlideMaster.Design.Name = My.Resources.designName Then
                    activePres.SlideMaster.ApplyTheme( _
                            Globals.ThisAddIn.myHelpers.getApplicationPath & My.Resources.templateFullName)

                    activePres.SlideMaster.HeadersFooters.SlideNumber.Visible = O.MsoTriState.msoTrue
                    activePres.SlideMaster.HeadersFooters.Footer.Visible = O.MsoTriState.msoFalse
                    activePres.SlideMaster.HeadersFooters.DateAndTime.Visible = O.MsoTriState.msoFalse
                End If

                'if there is more than just the AlsaLin-template then remove them
                'I want only ONE design: "AlsaLin"
                Dim designList As New List(Of PowerPoint.Design)
                ' Designs are collected first and deleted in a second loop, so the Designs
                ' collection is not changed while For Each is walking it. Preserved is cleared on
                ' each one before it is deleted.
                For Each design As PowerPoint.Design In activePres.Designs
                    If Not design.Name = My.Resources.designName Then
                        design.Preserved = O.MsoTriState.msoFalse
                        designList.Add(design)
                    End If
                Next
                For designIndex = 0 To designList.Count - 1
                    designList.Item(designIndex).Delete()
                Next

                'format the master for slide numbers, in title set no slide number, fot the rest YES, but no date and no footer
                For Each customLayout As PowerPoint.CustomLayout In activePres.SlideMaster.CustomLayouts
                    ' Each layout has its own Try, so a layout that rejects a header or footer
                    ' setting is skipped and the rest are still formatted. Number visibility is
                    ' switched on first and then off again for the title layout.
                    Try
                        customLayout.HeadersFooters.SlideNumber.Visible = O.MsoTriState.msoTrue
                        customLayout.HeadersFooters.Footer.Visible = O.MsoTriState.msoFalse
                        customLayout.HeadersFooters.DateAndTime.Visible = O.MsoTriState.msoFalse
                        If customLayout.Name = My.Resources.titleSlideName Then
                            customLayout.HeadersFooters.SlideNumber.Visible = O.MsoTriState.msoFalse
                        End If
                    Catch ex As Exception
                        'next layout master 
                    End Try
                Next
                For Each slide As PowerPoint.Slide In activePres.Slides
                    Try
                        'for all slides do three actions (independed of their type
                        slide.HeadersFooters.SlideNumber.Visible = O.MsoTriState.msoTrue
                        slide.HeadersFooters.Footer.Visible = O.MsoTriState.msoFalse
                        slide.HeadersFooters.DateAndTime.Visible = O.MsoTriState.msoFalse
                        'do this EXTRA for title slides (numbering being switched off)
                        If slide.CustomLayout.Name = My.Resources.titleSlideName Then
                            slide.HeadersFooters.SlideNumber.Visible = O.MsoTriState.msoFalse
                        End If
                    Catch ex As Exception
                        ' in case of problems with one slide, proceed with the next
                    End Try
                Next
                activePres.SlideMaster.HeadersFooters.DisplayOnTitleSlide = O.MsoTriState.msoFalse

                ' Invalidating makes the ribbon query this control's callbacks again, so its state
                ' reflects the newly applied design.
                Globals.ThisAddIn.myRibbon.ribbon.InvalidateControl("showHideConfidentialMark")

            Catch ex As Exception
                ' no error messages for this sub, since we do not want to interrupt the user
                ' with annoying messages ..
                Try
                    ' Errors here are only logged, never shown to the user.
                    Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
                Catch ex1 As Exception
                    ' cannot write into log (most probably because this is again a write access error) - ignore this error
                End Try
            Finally
                Globals.ThisAddIn.myHelpers.registerUndo()
            End Try

        Else
            'No presentation at all is open - so something is definitely wrong - i.e. template is not registered yet
            MsgBox(My.Resources.msgNoPresentationError)
        End If
    End Sub


    Public Sub showSlideBrowser(ByVal c As IRibbonControl)


        If Globals.ThisAddIn.myHelpers.checkForActivePresentation Then                          ' documents and presentations are provided
            'determine and SAVE (globally) the active slide BEFORE showing the browser
            If Not proofCorrectView(Globals.ThisAddIn.Application.ActiveWindow) Then
                MsgBox(My.Resources.msgInvalidViewForSlide, MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
                Exit Sub
            End If
            Dim pptPres As PowerPoint.Presentation = _
                Globals.ThisAddIn.Application.ActivePresentation
            Try
                'This is essential to obtain the correct slideIndex in case of multiple views open
                For Each view As PowerPoint.Pane In Globals.ThisAddIn.Application.ActiveWindow.Panes
                    If view.ViewType = PowerPoint.PpViewType.ppViewSlide Then
                        view.Activate()
                        Exit For
                    End If
                Next

                ' Reading View.Slide can throw. A COMException is reported as no slide selected,
                ' and an InvalidCastException as an invalid view.
                Dim currentSlide As PowerPoint.Slide = pptPres.Application.ActiveWindow.View.Slide
                If currentSlide Is Nothing Then
                    MsgBox(My.Resources.msgNoSlideSelectedError, MsgBoxStyle.Information, My.Application.Info.ProductName)
                    Exit Sub
                Else
                    ' The index is stored globally before the dialog opens. ShowDialog is modal,
                    ' so the ribbon call does not return until the browser is closed.
                    Globals.ThisAddIn.activeSlidePosition = currentSlide.SlideIndex
                    Dim browser As slideBrowser = New slideBrowser(Globals.ThisAddIn.activeSlidePosition)
                    browser.ShowDialog()
                End If
            Catch ex As System.Runtime.InteropServices.COMException
                MsgBox(My.Resources.msgNoSlideSelectedError, MsgBoxStyle.Information, My.Application.Info.ProductName)
            Catch ex As System.InvalidCastException
                MsgBox(My.Resources.msgInvalidViewForSlide, MsgBoxStyle.Information, My.Application.Info.ProductName)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.ProductName)
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
                Catch ex1 As Exception
                    'good error ....  what can we do about it ?
                End Try
            Finally
                Globals.ThisAddIn.myHelpers.registerUndo()
            End Try
        Else
            MsgBox(My.Resources.msgNoPresentationError, MsgBoxStyle.Information, My.Application.Info.ProductName)
        End If
    End Sub

End Class

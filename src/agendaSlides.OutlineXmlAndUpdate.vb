' Serializes the agenda outline held in xmlDummy, plus the form's title, into a Custom XML Part of
' the active presentation, and rebuilds agenda slides from that part. writeOutlineCustomXml copies
' the settings and slide entries into a fresh XmlDocument under My.Settings.outlineNamespaceUrn.
' btnUpdate_Click later reads that part back through the same namespace to find the recorded slide
' IDs. The tree-view handlers keep each chapter node's Tag in the form "text&&&number", so the
' plain text can be restored when numbering is switched off. btnUpdate_Click opens the agenda
' template presentation and, in every outcome, closes it and the form.
Imports Microsoft.Office.Interop
Imports Office = Microsoft.Office.Core
Imports System.Windows.Forms
Imports System.Xml

Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the outline part from scratch rather than editing the old one, so entries that are
    ''' no longer in xmlDummy disappear from the presentation.
    ''' </summary>
    Private Sub writeOutlineCustomXml()

        ' find the existing outline Custom XML Part, if any
        Dim cxmlPart As Office.CustomXMLPart
        Dim oldOutlinePart As Office.CustomXMLPart = Nothing
        Dim myPresentation As PowerPoint.Presentation = Globals.ThisAddIn.Application.ActivePresentation
        ' Only the first part with the outline namespace is replaced. It is deleted once the new
        ' part is added, so a failure while building the new XML keeps the old one.
        For Each cxmlPart In myPresentation.CustomXMLParts
            ' Parts are matched only by exact namespace URI, and the first match wins.
            If cxmlPart.NamespaceURI = My.Settings.outlineNamespaceUrn Then
                oldOutlinePart = cxmlPart
                Exit For
            End If
        Next

        Dim slideCount As Integer = 0

        Dim xmlRefresh As XmlDocument = New XmlDocument()
        Dim namespaceManager As XmlNamespaceManager = New XmlNamespaceManager(xmlRefresh.NameTable)
        ' The qs prefix is used only by the XPath queries against xmlDummy; new elements get their
        ' namespace from the URI passed to CreateElement, not from this manager.
        namespaceManager.AddNamespace("qs", My.Settings.outlineNamespaceUrn)


        Dim newXmlNode As XmlNode = Nothing

        Dim newXMLElementOutline As XmlElement
        Dim newXMLElementSettings As XmlElement
        Dim newXMLElementItem As XmlElement
        Dim newXMLElementItems As XmlElement
        Dim newXMLElementTitle As XmlElement
        Dim newXMLElementSlide As XmlElement
        Dim newXMLElementSlides As XmlElement
        Dim newXMLElementTextValue As XmlText

        'Build the XML structure for the new part, starting of course
        'with the root element

        Dim root As XmlNode = xmlRefresh.CreateElement("qs:outline", My.Settings.outlineNamespaceUrn)
        xmlRefresh.AppendChild(root)

        ' *** write the xml settings element ***

        newXMLElementSettings = xmlRefresh.CreateElement("qs:settings", My.Settings.outlineNamespaceUrn)
        root.AppendChild(newXMLElementSettings)

        'numbering Visibile
        newXMLElementItem = xmlRefresh.CreateElement("qs:numberingVisible", My.Settings.outlineNamespaceUrn)
        newXMLElementSettings.AppendChild(newXMLElementItem)
        ' The path starts at the document element whatever its name is, and the setting's text is
        ' copied verbatim. The node must exist in xmlDummy, or reading InnerText throws before
        ' anything is written to the presentation.
        newXMLElementTextValue = xmlRefresh.CreateTextNode(xmlDummy.SelectSingleNode("*/qs:settings/qs:numberingVisible", namespaceManager).InnerText)
        newXMLElementItem.AppendChild(newXMLElementTextValue)

        'agendaslides Title, page number Visibile
        newXMLElementItem = xmlRefresh.CreateElement("qs:pagesNumberVisible", My.Settings.outlineNamespaceUrn)
        newXMLElementSettings.AppendChild(newXMLElementItem)
        newXMLElementTextValue = xmlRefresh.CreateTextNode(xmlDummy.SelectSingleNode("*/qs:settings/qs:pagesNumberVisible", namespaceManager).InnerText)
        newXMLElementItem.AppendChild(newXMLElementTextValue)

        'agendaslides Title, topics Visibile
        newXMLElementItem = xmlRefresh.CreateElement("qs:topicsVisible", My.Settings.outlineNamespaceUrn)
        newXMLElementSettings.AppendChild(newXMLElementItem)
        newXMLElementTextValue = xmlRefresh.CreateTextNode(xmlDummy.SelectSingleNode("*/qs:settings/qs:topicsVisible", namespaceManager).InnerText)
        newXMLElementItem.AppendChild(newXMLElementTextValue)


        'root's outline element
        newXMLElementOutline = xmlRefresh.CreateElement("qs:outline", My.Settings.outlineNamespaceUrn)
        root.AppendChild(newXMLElementOutline)

        newXMLElementTextValue = xmlRefresh.CreateTextNode(txtTitle.Text)
        newXMLElementOutline.AppendChild(newXMLElementTextValue)


        'root's slides element
        newXMLElementSlides = xmlRefresh.CreateElement("qs:slides", My.Settings.outlineNamespaceUrn)
        root.AppendChild(newXMLElementSlides)


        '*** write the slides to Custom xml part

        Dim slideXMLNodes As XmlNodeList = xmlDummy.SelectNodes("*/qs:slides/qs:slide", namespaceManager)
        Dim innerNodes As XmlNodeList
        Dim innerNode As XmlNode


        For Each slide As XmlNode In slideXMLNodes

            'add a slide element
            newXMLElementSlide = xmlRefresh.CreateElement("qs:slide", My.Settings.outlineNamespaceUrn)
            newXMLElementSlides.AppendChild(newXMLElementSlide)

            Dim newXMLElementSlideAttribute As XmlAttribute = xmlRefresh.CreateAttribute("slideId")
            newXMLElementSlide.Attributes.Append(newXMLElementSlideAttribute)
            ' The first attribute of the source slide is read whatever its name. The CInt/CStr
            ' round trip normalises the value, so "0257" is stored as "257", and non-numeric text
            ' throws before the part is added.
            newXMLElementSlideAttribute.Value = CStr(CInt(slide.Attributes(0).InnerText))


            'only process nodes that really have elements
            If slide.ChildNodes.Count > 0 Then

                'add all items
                innerNodes = slide.FirstChild.ChildNodes  'skips one level, coming directly from the title node
                newXMLElementItems = xmlRefresh.CreateElement("qs:items", My.Settings.outlineNamespaceUrn)
                newXMLElementSlide.AppendChild(newXMLElementItems)

                For Each innerNode In innerNodes

                    'add an item element
                    newXMLElementItem = xmlRefresh.CreateElement("qs:item", My.Settings.outlineNamespaceUrn)
                    newXMLElementItems.AppendChild(newXMLElementItem)

                    Dim itemNodes As XmlNodeList = innerNode.ChildNodes

                    For Each [sub] As XmlNode In itemNodes

                        ' The child's name is reused as is, including any prefix, but the
                        ' namespace is always the outline URN. Nested markup is flattened to its
                        ' InnerText, so <qs:title>Intro</qs:title> is copied as an element of the
                        ' same name with the text "Intro".
                        newXMLElementTitle = xmlRefresh.CreateElement([sub].Name, My.Settings.outlineNamespaceUrn)
                        newXMLElementItem.AppendChild(newXMLElementTitle)
                        newXMLElementTextValue = xmlRefresh.CreateTextNode([sub].InnerText)
                        newXMLElementTitle.AppendChild(newXMLElementTextValue)

                    Next

                Next
            End If

        Next
        'update the the xml part
        myPresentation.CustomXMLParts.Add(xmlRefresh.OuterXml)
        If oldOutlinePart IsNot Nothing Then oldOutlinePart.Delete()

    End Sub


    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' The sample outline file is located under the application path in the agenda library
        ' folder.
        loadBasisOutline(Globals.ThisAddIn.myHelpers.getApplicationPath() & My.Resources.agendaLibraryPath & "\" & My.Resources.outlineSampleFile)
    End Sub

    Private Sub txtChapter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChapter.TextChanged
        Dim generatedTextArray() As String
        ' The edited node is highlighted so it stands out in the tree.
        TreeView1.SelectedNode.BackColor = System.Drawing.Color.LightSteelBlue

        TreeView1.SelectedNode.Text = txtChapter.Text
        If chkNumbering.Checked Then
            TreeView1.SelectedNode.Text = "  " & txtChapter.Text
            denumberAllChapterNodes()
            numberAllChapterNodes()
        Else
            TreeView1.SelectedNode.Text = txtChapter.Text
        End If
        ' The Tag keeps the unnumbered text before "&&&" and a number after it. With Tag
        ' "Intro&&&5", typing "Overview" gives "Overview&&&5"; a Tag without the separator gets
        ' "&&&0" appended.
        generatedTextArray = Split(CStr(TreeView1.SelectedNode.Tag), "&&&")
        If generatedTextArray.Count = 1 Then
            TreeView1.SelectedNode.Tag = txtChapter.Text & "&&&" & CStr(0)
        Else
            TreeView1.SelectedNode.Tag = txtChapter.Text & "&&&" & generatedTextArray(1)
        End If
    End Sub

    Private Sub chkNumbering_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNumbering.CheckedChanged
        Dim generatedTextArray() As String

        If chkNumbering.Checked Then
            numberAllChapterNodes()
        Else
            ' Only top-level nodes are reset, each to the text stored before "&&&" in its Tag.
            For Each item As TreeNode In TreeView1.Nodes
                generatedTextArray = Split(CStr(item.Tag), "&&&")
                item.Text = generatedTextArray(0)
            Next
        End If

    End Sub

    Private Sub chkTopics_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTopics.CheckedChanged
        If chkTopics.Checked Then
            ' Page numbers depend on topics, so unchecking topics also disables the page-number
            ' option and clears it.
            chkPagesNumber.Enabled = True
        Else
            chkPagesNumber.Enabled = False
            chkPagesNumber.Checked = False
        End If
    End Sub


    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Dim objPresCloseFlag As PowerPoint.Presentation = Nothing

        Try
            Dim myMasterPres As PowerPoint.Presentation _
            = Globals.ThisAddIn.Application.ActivePresentation

            Dim outlineTemplateSlide As PowerPoint.Slide = Nothing

            ' Opened read-only (ReadOnly true), as a titled file (Untitled false) and without a
            ' window (WithWindow false); the Finally block closes it.
            objPresCloseFlag = Globals.ThisAddIn.Application.Presentations.Open(Globals.ThisAddIn.myHelpers.getApplicationPath() & My.Resources.agendaLibraryPath & "\" & My.Resources.agendaTemplateName, Office.MsoTriState.msoTrue, Office.MsoTriState.msoFalse, Office.MsoTriState.msoFalse)

            For Each outlineXMLPart As Office.CustomXMLPart In myMasterPres.CustomXMLParts

                If outlineXMLPart.NamespaceURI = My.Settings.outlineNamespaceUrn Then

                    ' make sure the namespace was also added to the parts namespaces
                    outlineXMLPart = myMasterPres.CustomXMLParts(My.Settings.outlineNamespaceUrn)

                    ' The part's own namespace manager needs the qs prefix, or the XPath below
                    ' cannot resolve qs:slides.
                    outlineXMLPart.NamespaceManager.AddNamespace("qs", My.Settings.outlineNamespaceUrn)

                    Dim slideXml As Office.CustomXMLNodes = outlineXMLPart.SelectNodes("*/qs:slides/qs:slide")

                    Dim currentID As Integer

                    Dim i As Integer
                    i = slideXml.Count
                    ' The array is sized to the number of recorded slides, in document order.
                    Dim agendaSlideIds(i - 1) As Integer
                    i = 0

                    For Each agSlide As Office.CustomXMLNode In slideXml
                        ' CustomXMLNode attributes are indexed from 1, so this is the first
                        ' attribute, the slideId written by writeOutlineCustomXml.
                        currentID = CInt(agSlide.Attributes(1).Text)
                        agendaSlideIds(i) = currentID
                        i = i + 1
                    Next

                    'first delete the existing slides
                    i = i - 1
                    ' The upper bound is fixed when the loop starts, while i walks down from the
                    ' last index. With three IDs [a, b, c], i starts at 2, c and b are deleted,
                    ' and the loop ends with i at 0.
                    For j As Integer = 0 To i - 1
                        'update all agenda slides except for the agenda template slide, don't touch it.

                        outlineTemplateSlide = Globals.ThisAddIn.Application.ActivePresentation.Slides.FindBySlideID(agendaSlideIds(i))
                        i = i - 1
                        outlineTemplateSlide.Delete()
                    Next


                    ' After the loop only the first recorded ID remains; that slide is kept as the
                    ' template and passed on to be regenerated.
                    outlineTemplateSlide = Globals.ThisAddIn.Application.ActivePresentation.Slides.FindBySlideID(agendaSlideIds(i))

                    updateOutlineSlide(outlineTemplateSlide.SlideID)

                End If


            Next
        Catch ex As Exception
            ' Any COM or XML error is only reported; the Finally block still closes the template
            ' and the form.
            MessageBox.Show(ex.Message)
        Finally
            If objPresCloseFlag IsNot Nothing Then objPresCloseFlag.Close()
            Me.Close()
        End Try

    End Sub


End Class

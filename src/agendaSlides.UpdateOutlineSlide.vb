' Rebuilds an agenda in the active PowerPoint presentation from the chapters and subchapters in
' the form's TreeView, replacing the slide whose SlideID is passed in. updateOutlineSlide opens an
' agenda template presentation without a window, picks prototype shapes from one of its slides
' according to the numbering and page-number checkboxes, and copies them through the clipboard
' onto slides inserted from the template's temp slide. It first lays out overview slides that list
' the chapters, and then, when topics are enabled, one slide per chapter or subchapter with that
' entry highlighted, moving the content slides listed in a custom XML part behind it. Along the
' way it records the settings and slide IDs in the form's xmlDummy document, deletes the original
' slide, and calls writeOutlineCustomXml and writeSlidePageNumber before the template is closed.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.PowerPoint
Imports System.Xml

Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form

#Region "Outline"

    ''' <summary>
    ''' Replaces the slide with SlideID iSlideId by freshly generated agenda slides. The form field
    ''' mSlidePosition acts as an insertion cursor: each InsertFromFile call puts a template slide
    ''' after the slide at that index, and the cursor is then advanced so that the next slide lands
    ''' behind the new one. Input comes from TreeView1 node tags of the form
    ''' "title&amp;&amp;&amp;id&amp;&amp;&amp;page"; for example,
    ''' "Intro&amp;&amp;&amp;5&amp;&amp;&amp;1" splits into title "Intro", id 5 (matched against the
    ''' custom XML part) and overview page 1. A tag with fewer than three parts makes the index
    ''' lookups throw, and the Finally block then still closes the template.
    ''' </summary>
    Private Sub updateOutlineSlide(ByVal iSlideId As Integer)
        Dim i As Integer
        Dim j As Integer

        ' The slide to replace is resolved from its ID here, and its current index seeds the
        ' insertion cursor.
        Dim oSlide As PowerPoint.Slide = Globals.ThisAddIn.Application.ActivePresentation.Slides.FindBySlideID(iSlideId)
        Me.mSlidePosition = oSlide.SlideIndex

        Dim pPresentation As PowerPoint.Presentation = Nothing
        Dim pCurrentPresentation As PowerPoint.Presentation

        '' Öffne die Präsentation "Agenda"
        pCurrentPresentation = Globals.ThisAddIn.Application.ActivePresentation
        ' The template is opened read-only, untitled and without a window, so it never appears to
        ' the user. The Try block starts only after this call, so the Finally that closes it runs
        ' only when the open has succeeded.
        pPresentation = Globals.ThisAddIn.Application.Presentations.Open(Globals.ThisAddIn.myHelpers.getApplicationPath & My.Resources.agendaLibraryPath & "\" & My.Resources.agendaTemplateName, MsoTriState.msoTrue, MsoTriState.msoFalse, MsoTriState.msoFalse)
        Try


        '' Numerierung
        Dim oAktivChapter As PowerPoint.Shape = Nothing
        ' Each prototype shape stays Nothing unless the checkbox combination below loads it. Later
        ' branches test which of these are Nothing to decide which layout mode is active, so the
        ' set that each mode fills in must not change.
        Dim oNotAktivChapter As PowerPoint.Shape = Nothing

        '' Aktive Items
        Dim oAktivChapterText As PowerPoint.Shape = Nothing

        '' Nicht aktive Items
        Dim oNotAktivChapterText As PowerPoint.Shape = Nothing

        '' Aktive Items
        Dim oAktivSubChapterText As PowerPoint.Shape = Nothing

        '' Nicht aktive Items
        Dim oNotAktivSubChapter As PowerPoint.Shape = Nothing

        '' Artikel
        Dim oAktivChapterMarker As PowerPoint.Shape = Nothing
        ' The plain marker pair is filled only in the two modes with numbering, while the _2 pair
        ' below is filled only in the two modes without it. That split is what the topic loop
        ' tests to tell the modes apart.
        Dim oAktivSubChapterMarker As PowerPoint.Shape = Nothing

        Dim oAktivChapterMarker_2 As PowerPoint.Shape = Nothing
        Dim oAktivSubChapterMarker_2 As PowerPoint.Shape = Nothing


        '' Pagenumbers
        Dim oBoPagenumber As PowerPoint.Shape = Nothing
        ' These page-number prototypes are set only when page numbers are checked, so a
        ' non-Nothing value here signals that mode to the topic loop.
        Dim oNotAktivChapterNumber As PowerPoint.Shape = Nothing

        Dim oAktivSubChapterNumber As PowerPoint.Shape = Nothing
        Dim oNotAktivSubChapterNumber As PowerPoint.Shape = Nothing

        '' Pagenumber Marker
        Dim oItemPageNumberMarker As PowerPoint.Shape = Nothing
        ' The item and subitem page-number markers are loaded only when page numbers are on and
        ' numbering is off. They separate that mode from the mode where both options are checked.
        Dim oSubItemPageNumberMarker As PowerPoint.Shape = Nothing

        ' Both helpers are looked up on the template's temp slide, the same slide that
        ' InsertFromFile copies to make every generated agenda slide.
        Dim oChapterCopyHelper As PowerPoint.Shape = Nothing
        Dim oSubChapterCopyHelper As PowerPoint.Shape = Nothing

        ' find BoChapterCopyHelper
        oChapterCopyHelper = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineTempSlideNumber), My.Settings.outlineSlideNumberPlaceholderNameTagValue)

        ' find BoSubChapterCopyHelperShape
        oSubChapterCopyHelper = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineTempSlideNumber), My.Settings.outlineTitleNameTagValue)


        '' Body
        Dim oBoBody As PowerPoint.Shape

        ' oShape always holds the most recently pasted text shape. Its Top and Height drive where
        ' the next number, marker and page-number shapes go and how far the layout cursor moves.
        Dim oShape As PowerPoint.ShapeRange

        Dim sTitle As String()
        Dim pXmlOutlineNode As System.Xml.XmlNode

        '' Nimm die Atrikel ==========================================================
        ''Neu neu + PageNUmber
        If chkNumbering.Checked Then
            ' Numbering mode loads its prototypes from the numbering slide of the template. When
            ' page numbers are also checked, the block below overwrites the same variables from
            ' the combined slide, so only the order of these blocks makes that combined mode win.
            oAktivChapter = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineAktivItemNumberNameTagValue)
            oNotAktivChapter = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineNotAktivItemNumberNameTagValue)

            oAktivChapterText = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineAktivItemNameTagValue)
            oNotAktivChapterText = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineNotAktivItemNameTagValue)

            oAktivSubChapterText = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineAktivSubItemNameTagValue)
            oNotAktivSubChapter = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineNotAktivSubItemNameTagValue)

            oAktivChapterMarker = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineItemMarkerNameTagValue)
            oAktivSubChapterMarker = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineSubItemMarkerNameTagValue)
        End If


        '' 1 ohne NUm und ohne Pagenumber
        If Not chkNumbering.Checked And Not chkPagesNumber.Checked Then
            ' With neither numbering nor page numbers, prototypes come from the plain chapter
            ' slide. Here the _2 markers are used instead of the numbered markers, which leaves
            ' oAktivChapterMarker as Nothing.
            oAktivChapterText = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterObjectsSlideNumber), My.Settings.outlineAktivItemNameTagValue)
            oNotAktivChapterText = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterObjectsSlideNumber), My.Settings.outlineNotAktivItemNameTagValue)

            oAktivSubChapterText = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterObjectsSlideNumber), My.Settings.outlineAktivSubItemNameTagValue)
            oNotAktivSubChapter = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterObjectsSlideNumber), My.Settings.outlineNotAktivSubItemNameTagValue)

            oAktivChapterMarker_2 = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterObjectsSlideNumber), My.Settings.outlineItemMarkerNameTagValue)
            oAktivSubChapterMarker_2 = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterObjectsSlideNumber), My.Settings.outlineSubItemMarkerNameTagValue)
        End If

        '' 2 Pagenumber and Numbering
        If chkNumbering.Checked And chkPagesNumber.Checked Then
            '' Numerierung
            oAktivChapter = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineAktivItemNumberNameTagValue)
            ' This is the combined mode. It fills both the numbering shapes and all four
            ' page-number shapes, so the later tests of the form "marker set and page number set"
            ' select this layout.
            oNotAktivChapter = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineNotAktivItemNumberNameTagValue)

            '' Aktive Items
            oAktivChapterText = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineAktivItemNameTagValue)
            oNotAktivChapterText = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineNotAktivItemNameTagValue)

            '' Aktive Items
            oAktivSubChapterText = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineAktivSubItemNameTagValue)
            oNotAktivSubChapter = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineNotAktivSubItemNameTagValue)

            '' Artikel
            oAktivChapterMarker = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineItemMarkerNameTagValue)
            oAktivSubChapterMarker = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineSubItemMarkerNameTagValue)

            '' PageNumber
            oBoPagenumber = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineAktivItemPageNumberNameTagValue)
            oNotAktivChapterNumber = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineNotAktivItemPageNumberNameTagValue)

            oAktivSubChapterNumber = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineAktivSubItemPageNumberNameTagValue)
            oNotAktivSubChapterNumber = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineNotAktivSubItemPageNumberNameTagValue)
        End If


        '' 3 Pagenumnber and Q Numbering
        If Not chkNumbering.Checked And chkPagesNumber.Checked Then
            ' With page numbers but no numbering, the prototypes come from the chapter page-number
            ' slide. It fills the _2 markers and the item and subitem page-number markers, and
            ' leaves the numbering shapes as Nothing.
            oAktivChapterText = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineAktivItemNameTagValue)
            oNotAktivChapterText = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineNotAktivItemNameTagValue)

            oAktivSubChapterText = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineAktivSubItemNameTagValue)
            oNotAktivSubChapter = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineNotAktivSubItemNameTagValue)

            oAktivChapterMarker_2 = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineItemMarkerNameTagValue)
            oAktivSubChapterMarker_2 = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineSubItemMarkerNameTagValue)

            '' PageNumber
            oBoPagenumber = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineAktivItemPageNumberNameTagValue)
            oNotAktivChapterNumber = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineNotAktivItemPageNumberNameTagValue)
            oAktivSubChapterNumber = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineAktivSubItemPageNumberNameTagValue)
            oNotAktivSubChapterNumber = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineNotAktivSubItemPageNumberNameTagValue)

            '' Pagenumber Marker
            oItemPageNumberMarker = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineItemPageNumberMarkerNameTagValue)
            oSubItemPageNumberMarker = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineSubItemPageNumberMarkerNameTagValue)
        End If


        '' find Bo-Body
        oBoBody = Me.getShapeByNameTag(pPresentation.Slides(My.Settings.bodySlideNumber), My.Settings.bodyNameTagValue)
        ' The layout cursor: a vertical position in points, starting at the top of the template's
        ' body placeholder. Every chapter and subchapter is placed at this value, which then grows
        ' by the shape height plus spacing.
        Dim fTopToStart As Single = oBoBody.Top

        oShape = Nothing

        'Create XML Part for tocSlides
        Me.calculateOutlineSlide()
        '' move all tocSlides to the result pPresentation
        Me.mSlidePosition = Me.mSlidePosition + 1
        ' Counts the overview slides created so far. It is compared with the page field (third tag
        ' part) of each chapter to decide when a new overview slide is needed.
        Dim tempTocSlidesCounter As Integer = 1

        Dim pXmlItems As System.Xml.XmlElement = Nothing
        Dim pXmlItem As System.Xml.XmlElement
        Dim pXmlChapter As System.Xml.XmlElement

        ' The manager is built on xmlDummy's NameTable, and the outline namespace is registered as
        ' the default namespace.
        Dim pNsManager As XmlNamespaceManager = New XmlNamespaceManager(xmlDummy.NameTable)
        pNsManager.AddNamespace("", My.Settings.outlineNamespaceUrn)

        ' Every element below is created in the outline namespace with the qs prefix and hangs off
        ' this qs:outline root.
        pXmlOutlineNode = xmlDummy.CreateElement("qs:outline", My.Settings.outlineNamespaceUrn)
        xmlDummy.AppendChild(pXmlOutlineNode)

        Dim pXmlOutlineSettingsNode As System.Xml.XmlElement

        pXmlOutlineSettingsNode = xmlDummy.CreateElement("qs:settings", My.Settings.outlineNamespaceUrn)
        pXmlOutlineNode.AppendChild(pXmlOutlineSettingsNode)
        Dim pXmlSettingsAttributeNode As System.Xml.XmlElement

        '' 1. numbering
        pXmlSettingsAttributeNode = xmlDummy.CreateElement("qs:numberingVisible", My.Settings.outlineNamespaceUrn)
        pXmlOutlineSettingsNode.AppendChild(pXmlSettingsAttributeNode)

        ' Converting a Boolean with CType gives the text "True" or "False", and that text becomes
        ' the element's content.
        Dim pXmlNewText As System.Xml.XmlText = xmlDummy.CreateTextNode(CType(chkNumbering.Checked, String))
        pXmlSettingsAttributeNode.AppendChild(pXmlNewText)


        '' 2. Page number
        pXmlSettingsAttributeNode = xmlDummy.CreateElement("qs:pagesNumberVisible", My.Settings.outlineNamespaceUrn)
        pXmlOutlineSettingsNode.AppendChild(pXmlSettingsAttributeNode)

        pXmlNewText = xmlDummy.CreateTextNode(CType(chkPagesNumber.Checked, String))
        pXmlSettingsAttributeNode.AppendChild(pXmlNewText)


        '' 3. Topics
        pXmlSettingsAttributeNode = xmlDummy.CreateElement("qs:topicsVisible", My.Settings.outlineNamespaceUrn)
        pXmlOutlineSettingsNode.AppendChild(pXmlSettingsAttributeNode)

        pXmlNewText = xmlDummy.CreateTextNode(CType(chkTopics.Checked, String))
        pXmlSettingsAttributeNode.AppendChild(pXmlNewText)


        ' add title
        Dim pXmlElement As System.Xml.XmlElement = xmlDummy.CreateElement("qs:outline", My.Settings.outlineNamespaceUrn)
        ' The title text goes into a second qs:outline element nested under the root, placed after
        ' the qs:settings element.
        pXmlOutlineNode.AppendChild(pXmlElement)
        pXmlNewText = xmlDummy.CreateTextNode(txtTitle.Text)
        pXmlElement.AppendChild(pXmlNewText)

        ' add slides root node
        Dim pXmlSlidesNode As System.Xml.XmlElement = xmlDummy.CreateElement("qs:slides", My.Settings.outlineNamespaceUrn)
        ' qs:slides collects one qs:slide child per generated slide. Each child carries the
        ' SlideID together with the items drawn on that slide.
        pXmlOutlineNode.AppendChild(pXmlSlidesNode)

        '' Erstelle für jedes Thema einen Slide in der Presentation ablegen
        '' Übernehme die Inhalt des Themas
        '' Erstelle die Refernzn auf die Slides die unterhalb des Themas liegen.


        '' ==========================
        ''  F Themen
        mSlidePosition = mSlidePosition - 1

        ' The cursor is first stepped back to the original slide's index, so the first overview
        ' slide is inserted directly behind the original slide. The cursor is then stepped forward
        ' onto the inserted slide.
        Globals.ThisAddIn.Application.ActivePresentation.Slides.InsertFromFile(pPresentation.FullName, mSlidePosition, My.Settings.outlineTempSlideNumber, My.Settings.outlineTempSlideNumber)

        '' Jetzt haben wir einen TempToc-Slides
        mSlidePosition = mSlidePosition + 1

        ' pActiveSlide is the slide currently being drawn on. firstSlide keeps the first overview
        ' slide, because its qs:slide element was already written above and must not be created
        ' again in the loop.
        Dim pActiveSlide As PowerPoint.Slide = Globals.ThisAddIn.Application.ActivePresentation.Slides(mSlidePosition)
        Dim firstSlide As PowerPoint.Slide = pActiveSlide



        ' The first slide element writes its ID into an attribute named "slideId", while the slide
        ' elements added later use "SlideId".
        Dim pXmlSlideNode As System.Xml.XmlElement = xmlDummy.CreateElement("qs:slide", My.Settings.outlineNamespaceUrn)
        pXmlSlidesNode.AppendChild(pXmlSlideNode)
        Dim pXmlAttributeNode As XmlAttribute
        pXmlAttributeNode = xmlDummy.CreateAttribute("slideId")
        pXmlSlideNode.Attributes.Append(pXmlAttributeNode)
        ' With Option Strict Off, the Integer SlideID is converted implicitly to the attribute's
        ' string value.
        pXmlAttributeNode.Value = (pActiveSlide.SlideID)

        fTopToStart = oBoBody.Top
        '' New pActiveSlide
        ''
        Dim bSubChapterFound As Boolean = False
        ' Only top-level nodes are chapters here. Their subchapters are handled by the inner loop
        ' over pTreeNode.Nodes.
        For Each pTreeNode As TreeNode In Me.TreeView1.Nodes

            ' With Option Strict Off, the Object Tag is passed to Split through late binding, so a
            ' Tag that does not hold the expected text fails only at run time.
            sTitle = Split(pTreeNode.Tag, "&&&")

            ''
            ''  New Slide
            If CType(sTitle(2), Integer) > tempTocSlidesCounter Then
                tempTocSlidesCounter = tempTocSlidesCounter + 1

                ' The new overview slide is inserted after the current cursor position, and the
                ' layout cursor is reset to the body top so that drawing starts again at the top
                ' of the slide.
                Globals.ThisAddIn.Application.ActivePresentation.Slides.InsertFromFile(pPresentation.FullName, mSlidePosition, My.Settings.outlineTempSlideNumber, My.Settings.outlineTempSlideNumber)

                mSlidePosition = mSlidePosition + 1

                pActiveSlide = Globals.ThisAddIn.Application.ActivePresentation.Slides(mSlidePosition)

                fTopToStart = oBoBody.Top

            End If

            ' Every generated slide gets the agenda title from txtTitle, but only when the
            ' template slide has a title placeholder.
            If pActiveSlide.Shapes.HasTitle = MsoTriState.msoTrue Then
                pActiveSlide.Shapes.Title.TextFrame.TextRange.Text = txtTitle.Text
            End If

            '' copy the AktiveChapterText
            If Not oAktivChapterText Is Nothing Then
                ' Copying and pasting goes through the system clipboard. Each Copy replaces what
                ' the next Paste will insert, so a Paste always takes the shape from the last Copy
                ' that ran.
                oAktivChapterText.Copy()
                System.Windows.Forms.Application.DoEvents()      '' Allow the Ui to refresh / respond to events'
            End If

            oShape = pActiveSlide.Shapes.Paste()
            System.Windows.Forms.Application.DoEvents()      '' Allow the Ui to refresh / respond to events'

            ' The pasted chapter text keeps the prototype's horizontal position and takes its
            ' vertical position from the layout cursor.
            oShape.Left = oAktivChapterText.Left
            oShape.Top = fTopToStart
            oShape.TextFrame.TextRange.Text = sTitle(0)

            '' Copy the NumberShape
            If Not oAktivChapter Is Nothing Then
                oAktivChapter.Copy()
                System.Windows.Forms.Application.DoEvents()      '' Allow the Ui to refresh / respond to events'

                Dim oNumberShapes As PowerPoint.ShapeRange = pActiveSlide.Shapes.Paste()
                System.Windows.Forms.Application.DoEvents()      '' Allow the Ui to refresh / respond to events'
                ' The letter badge is placed 15 mm from the left edge and 1.5 mm above the chapter
                ' text, with both distances converted by mmToPt. The letter comes from the node
                ' index: index 0 gives "A", index 2 gives "C".
                oNumberShapes.Left = Globals.ThisAddIn.myHelpers.mmToPt(15)
                oNumberShapes.Top = oShape.Top - CType(Globals.ThisAddIn.myHelpers.mmToPt(1.5), Single)
                oNumberShapes.TextFrame.TextRange.Text = Chr(Asc("A") + pTreeNode.Index)

            End If

            If chkPagesNumber.Checked Then
                oBoPagenumber.Copy()
                System.Windows.Forms.Application.DoEvents()      '' Allow the Ui to refresh / respond to events'
                Dim oPageNumberShapes As PowerPoint.ShapeRange = pActiveSlide.Shapes.Paste()
                System.Windows.Forms.Application.DoEvents()      '' Allow the Ui to refresh / respond to events'
                ' Only Top is set, so the page-number shape keeps the prototype's horizontal
                ' position and lines up with its chapter row.
                oPageNumberShapes.Top = oShape.Top
            End If

            ' iSlideId starts as the original slide's ID, so the first chapter takes the Else
            ' branch. After that, iSlideId tracks the slide currently being drawn: a further
            ' chapter on the same slide adds one more qs:item to the existing qs:items, while a
            ' chapter on a new slide opens a new qs:slide and qs:items.
            If iSlideId = pActiveSlide.SlideID Then
                '' Generate XML
                pXmlItem = xmlDummy.CreateElement("qs:item", My.Settings.outlineNamespaceUrn)
                pXmlItems.AppendChild(pXmlItem)

                pXmlChapter = xmlDummy.CreateElement("qs:chapter", My.Settings.outlineNamespaceUrn)
                pXmlItem.AppendChild(pXmlChapter)

                pXmlNewText = xmlDummy.CreateTextNode(sTitle(0))
                pXmlChapter.AppendChild(pXmlNewText)
            Else
                ' iSlideId is reused here as a "current slide" marker, so the incoming argument
                ' value is no longer available after this point.
                iSlideId = pActiveSlide.SlideID
                ' The first overview slide already has its qs:slide element, so a new one is
                ' created only for later overview slides.
                If iSlideId <> firstSlide.SlideID Then
                    pXmlSlideNode = xmlDummy.CreateElement("qs:slide", My.Settings.outlineNamespaceUrn)
                    pXmlSlidesNode.AppendChild(pXmlSlideNode)
                    pXmlAttributeNode = xmlDummy.CreateAttribute("SlideId")
                    pXmlSlideNode.Attributes.Append(pXmlAttributeNode)
                    pXmlAttributeNode.Value = iSlideId.ToString
                End If

                pXmlItems = xmlDummy.CreateElement("qs:items", My.Settings.outlineNamespaceUrn)
                pXmlSlideNode.AppendChild(pXmlItems)
                pXmlItem = xmlDummy.CreateElement("qs:item", My.Settings.outlineNamespaceUrn)
                pXmlItems.AppendChild(pXmlItem)

                pXmlChapter = xmlDummy.CreateElement("qs:chapter", My.Settings.outlineNamespaceUrn)
                pXmlItem.AppendChild(pXmlChapter)

                pXmlNewText = xmlDummy.CreateTextNode(sTitle(0))
                pXmlChapter.AppendChild(pXmlNewText)
            End If

            ' Subchapters of the chapter are stacked below it in the order of the TreeView nodes.
            For Each pSubTreeNode As TreeNode In pTreeNode.Nodes

                If Not oAktivSubChapterText Is Nothing Then
                    oAktivSubChapterText.Copy()
                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                End If

                ''  Add new SubTitle
                If pSubTreeNode.Index = 0 Then
                    ' The first subchapter moves the cursor past the chapter text. For example,
                    ' with body top 100 pt, chapter height 20 pt, spaceAfterChapter 0.5 and
                    ' spaceBeforeSubChapter 0.2, the result is 100 + 20 + 14.17 + 5.67 = 139.84
                    ' pt. The factor 28.3465 is points per centimetre (72 / 2.54), so these
                    ' settings are in centimetres.
                    fTopToStart += CSng(oShape.Height + My.Settings.spaceAfterChapter * 28.3465)
                    fTopToStart = fTopToStart + My.Settings.spaceBeforeSubChapter * 28.3465
                End If

                oShape = pActiveSlide.Shapes.Paste()
                System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events

                oShape.Left = oAktivSubChapterText.Left
                oShape.Top = fTopToStart

                ' sTitle is overwritten with the subchapter's tag here, so the chapter's split
                ' parts are not available in the rest of this iteration.
                sTitle = Split(pSubTreeNode.Tag, "&&&")
                oShape.TextFrame.TextRange.Text = sTitle(0)
                ' Each subchapter moves the cursor down by its own height plus
                ' spaceAfterSubChapter, converted from centimetres to points.
                fTopToStart += CSng(oShape.Height + My.Settings.spaceAfterSubChapter * 28.3465)

                '' add page numbers
                If chkPagesNumber.Checked Then
                    '' move the numbermarker
                    oAktivSubChapterNumber.Copy()
                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                    Dim oSubPageNumberShapes As PowerPoint.ShapeRange = pActiveSlide.Shapes.Paste()
                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                    ' The page-number shape for a subchapter is aligned to the subchapter row it
                    ' belongs to, not to the chapter row.
                    oSubPageNumberShapes.Top = oShape.Top
                End If

                ' The XML subchapter takes the node's Text, while the pasted shape on the slide
                ' shows the first part of its Tag.
                pXmlChapter = xmlDummy.CreateElement("qs:subChapter", My.Settings.outlineNamespaceUrn)
                pXmlItem.AppendChild(pXmlChapter)

                pXmlNewText = xmlDummy.CreateTextNode(pSubTreeNode.Text)
                pXmlChapter.AppendChild(pXmlNewText)

                ' This flag records that the chapter had subchapters. It decides which spacing
                ' rule applies after the chapter, and it is reset for the next chapter.
                bSubChapterFound = True
            Next pSubTreeNode

            If bSubChapterFound Then
                ' After a chapter with subchapters, the cursor already sits below the last
                ' subchapter, so only the spaceBefeoreChapter gap is added. A chapter without
                ' subchapters instead adds its own height plus spaceAfterChapter.
                fTopToStart = fTopToStart + My.Settings.spaceBefeoreChapter * 28.3465
                bSubChapterFound = False
            Else
                fTopToStart += CSng(oShape.Height + My.Settings.spaceAfterChapter * 28.3465)
            End If

        Next pTreeNode

        '' ==========================
        ''  Loop TOC-Themen
        ' Populate all Chapters and sub Chapters
        Dim slidesCountArray As Long() = {0}
        ' slidesCountArray starts with a single 0 at index 0, and each recorded slide goes in at
        ' index slidesCount. For example, after two records the array is {0, n1, n2}.
        Dim slidesCount As Long = 0

        ' Topic slides are generated only when chkTopics is checked. Without it, the agenda
        ' consists only of the overview slides.
        If chkTopics.Checked Then

            Dim tempSign As PowerPoint.ShapeRange = Nothing
            bSubChapterFound = False
            Dim iSubsCount As Integer
            Dim fChapterHeight As Single

            ' i selects the chapter to highlight. For each chapter, j then selects the highlighted
            ' subchapter, so one topic slide is made per subchapter.
            For i = 0 To Me.TreeView1.Nodes.Count() - 1
                Dim tn As TreeNode = Me.TreeView1.Nodes.Item(i)
                iSubsCount = tn.Nodes.Count()

                ' A chapter without subchapters still gets exactly one topic slide, through a
                ' single pass with j = 0.
                If iSubsCount = 0 Then
                    iSubsCount = 1
                End If

                For j = 0 To iSubsCount - 1
                    '' Add a new TocSlide
                    Globals.ThisAddIn.Application.ActivePresentation.Slides.InsertFromFile(pPresentation.FullName, mSlidePosition, My.Settings.outlineTempSlideNumber, My.Settings.outlineTempSlideNumber)

                    mSlidePosition = mSlidePosition + 1

                    pActiveSlide = Globals.ThisAddIn.Application.ActivePresentation.Slides.Item(mSlidePosition)
                    If pActiveSlide.Shapes.HasTitle = MsoTriState.msoTrue Then
                        pActiveSlide.Shapes.Title.TextFrame.TextRange.Text = txtTitle.Text
                    End If

                    ' Every topic slide redraws the agenda from the top of the body placeholder.
                    fTopToStart = oBoBody.Top

                    For Each node As TreeNode In Me.TreeView1.Nodes

                        ' On the first node of each new topic slide, a new qs:slide element with
                        ' that slide's ID is added. Its items are not written into the XML here.
                        If iSlideId <> pActiveSlide.SlideID Then
                            iSlideId = pActiveSlide.SlideID

                            pXmlElement = xmlDummy.CreateElement("qs:slide", My.Settings.outlineNamespaceUrn)
                            pXmlSlidesNode.AppendChild(pXmlElement)
                            pXmlAttributeNode = xmlDummy.CreateAttribute("SlideId")
                            pXmlElement.Attributes.Append(pXmlAttributeNode)
                            pXmlAttributeNode.Value = iSlideId.ToString
                        End If

                        sTitle = Split(node.Tag, "&&&")
                        ' Only chapters on the same overview page as the highlighted chapter tn
                        ' are drawn. For example, if tn has page 2, chapters with page 1 are
                        ' skipped on its topic slides.
                        Dim chapterPosistion As Integer = CType(sTitle(2), Integer)
                        sTitle = Split(tn.Tag, "&&&")

                        If chapterPosistion = CType(sTitle(2), Integer) Then

                            ' node.Index = i marks the highlighted chapter, which is drawn with
                            ' the active prototypes. Every other chapter on that page uses the
                            ' inactive ones.
                            If node.Index = i Then

                                '' Chapter
                                If Not oAktivChapterText Is Nothing Then
                                    oAktivChapterText.Copy()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                End If

                                oShape = pActiveSlide.Shapes.Paste()
                                System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                oShape.Left = oAktivChapterText.Left
                                oShape.Top = fTopToStart


                                sTitle = Split(node.Tag, "&&&")
                                oShape.TextFrame.TextRange.Text = sTitle(0)
                                ' fChapterHeight starts as the text height. It may be replaced by
                                ' a marker's height, which is then applied to the matching
                                ' page-number shape.
                                fChapterHeight = oShape.Height

                                sTitle = Split(node.Tag, "&&&")

                                ' The content slides of the chapter are moved to the positions
                                ' directly after this topic slide, one after another.
                                Dim iSavePosition As Integer = pActiveSlide.SlideIndex

                                pNsManager.AddNamespace("qs", My.Settings.outlineSlidePositionNamespaceUrn)

                                ' The lookup runs against the presentation captured before the
                                ' template was opened, and the outlineSlide elements under the
                                ' root of that part are searched.
                                Dim pPart As CustomXMLPart = pCurrentPresentation.CustomXMLParts(My.Settings.outlineSlidePositionNamespaceUrn)
                                pPart.NamespaceManager.AddNamespace("qs", My.Settings.outlineSlidePositionNamespaceUrn)
                                Dim pX As CustomXMLNodes = pPart.SelectNodes("*/qs:outlineSlide")
                                For Each pNode As Microsoft.Office.Core.CustomXMLNode In pX
                                    ' CustomXMLNode attribute collections are 1-based, so
                                    ' Attributes(1) is the first attribute. It is compared
                                    ' numerically with the second tag part, and a non-numeric
                                    ' value in either throws.
                                    If CType(pNode.Attributes(1).Text, Integer) = CType(sTitle(1), Integer) Then
                                        For Each pChildNode As Microsoft.Office.Core.CustomXMLNode In pNode.ChildNodes
                                            '' Move the slide behind the agenda slide
                                            Dim oNoSlide As PowerPoint.Slide = Globals.ThisAddIn.Application.ActivePresentation.Slides.FindBySlideID(CType(pChildNode.Text, Integer))
                                            iSavePosition = iSavePosition + 1

                                            oNoSlide.MoveTo(iSavePosition)
                                            Me.mSlidePosition = iSavePosition
                                        Next pChildNode
                                    End If
                                Next pNode


                                slidesCount = slidesCount + 1
                                ReDim Preserve slidesCountArray(CInt(slidesCount))
                                ' The recorded value is the topic slide's displayed SlideNumber
                                ' minus 2. This runs on every j pass for the highlighted chapter,
                                ' so a chapter with three subchapters is recorded three times
                                ' here.
                                slidesCountArray(CInt(slidesCount)) = pActiveSlide.SlideNumber - 2

                                ' This branch is numbering without page numbers: the numbering
                                ' shapes are loaded and oAktivSubChapterNumber is Nothing. It adds
                                ' the letter badge and the active chapter marker.
                                If Not oAktivChapter Is Nothing And Not oAktivChapterMarker Is Nothing And oAktivSubChapterNumber Is Nothing Then

                                    '' append Chapter Number
                                    oAktivChapter.Copy()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign = pActiveSlide.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign.Left = Globals.ThisAddIn.myHelpers.mmToPt(15)
                                    tempSign.Top = oShape.Top - CType(Globals.ThisAddIn.myHelpers.mmToPt(1.5), Single)
                                    tempSign.TextFrame.TextRange.Text = Chr(Asc("A") + node.Index)

                                    '' Append AktivChapter Marker
                                    oAktivChapterMarker.Copy()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign = pActiveSlide.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign.Top = oShape.Top - CType(Globals.ThisAddIn.myHelpers.mmToPt(1.5), Single)
                                End If


                                ' This branch is neither option checked: only the _2 marker is
                                ' loaded and no item page-number marker exists. The marker shape
                                ' is given the highlighted chapter's title, taken from tn, as its
                                ' text.
                                If Not oAktivChapterMarker_2 Is Nothing And oAktivChapterMarker Is Nothing And oItemPageNumberMarker Is Nothing Then

                                    '' append Chapter Marker
                                    oAktivChapterMarker_2.Copy()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign = pActiveSlide.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign.Left = oAktivChapterMarker_2.Left
                                    tempSign.Top = oShape.Top
                                    sTitle = Split(tn.Tag, "&&&")
                                    tempSign.TextFrame.TextRange.Text = sTitle(0)
                                End If

                                '' ====
                                If Not oAktivChapter Is Nothing And Not oAktivChapterMarker Is Nothing And Not oBoPagenumber Is Nothing Then
                                    '' append Chapter Number
                                    oAktivChapter.Copy()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign = pActiveSlide.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign.Left = Globals.ThisAddIn.myHelpers.mmToPt(15)
                                    tempSign.Top = oShape.Top - CType(Globals.ThisAddIn.myHelpers.mmToPt(1.5), Single)
                                    tempSign.TextFrame.TextRange.Text = Chr(Asc("A") + node.Index)

                                    '' Append AktivChapter Marker
                                    oAktivChapterMarker.Copy()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign = pActiveSlide.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign.Top = oShape.Top - CType(Globals.ThisAddIn.myHelpers.mmToPt(1.5), Single)
                                    fChapterHeight = tempSign.Height

                                    '' Append AktivChapter PageNumber
                                    oBoPagenumber.Copy()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign = pActiveSlide.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign.Top = oShape.Top
                                    tempSign.Height = fChapterHeight
                                End If

                                '' ====
                                '' append Chapter text
                                If Not oAktivChapterMarker_2 Is Nothing And oAktivChapterMarker Is Nothing And Not oItemPageNumberMarker Is Nothing Then
                                    oAktivChapterMarker_2.Copy()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign = pActiveSlide.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign.Left = oAktivChapterMarker_2.Left
                                    tempSign.Top = oShape.Top
                                    '' Get the Chapter Text
                                    sTitle = Split(tn.Tag, "&&&")
                                    tempSign.TextFrame.TextRange.Text = sTitle(0)

                                    '' get the hight
                                    fChapterHeight = tempSign.Height

                                    oItemPageNumberMarker.Copy()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign = pActiveSlide.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign.Top = oShape.Top
                                    tempSign.Height = fChapterHeight
                                End If

                            Else
                                ' Inactive chapters use the inactive text prototype. Their height
                                ' is read straight after the paste, before any marker shapes are
                                ' added.
                                If Not oNotAktivChapterText Is Nothing Then
                                    oNotAktivChapterText.Copy()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                End If

                                oShape = pActiveSlide.Shapes.Paste()
                                System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                oShape.Left = oNotAktivChapterText.Left
                                oShape.Top = fTopToStart
                                sTitle = Split(node.Tag, "&&&")
                                oShape.TextFrame.TextRange.Text = sTitle(0)
                                fChapterHeight = oShape.Height

                                '' Add NumberMarker
                                If Not oNotAktivChapter Is Nothing Then
                                    oNotAktivChapter.Copy()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign = pActiveSlide.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign.Left = Globals.ThisAddIn.myHelpers.mmToPt(15)
                                    tempSign.Top = oShape.Top - CType(Globals.ThisAddIn.myHelpers.mmToPt(1.5), Single)
                                    tempSign.TextFrame.TextRange.Text = Chr(Asc("A") + node.Index)
                                End If

                                '' Add Pagenumage
                                If Not oNotAktivChapterNumber Is Nothing And oItemPageNumberMarker Is Nothing Then

                                    '' Move the PageNumberPlacholder to Here
                                    oNotAktivChapterNumber.Copy()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign = pActiveSlide.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign.Top = oShape.Top
                                End If

                                If Not oNotAktivChapterNumber Is Nothing And Not oItemPageNumberMarker Is Nothing Then
                                    oNotAktivChapterNumber.Copy()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign = pActiveSlide.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    tempSign.Top = oShape.Top
                                End If
                            End If

                            ' Subchapters of every chapter on the page are drawn. Only the one
                            ' where both the chapter index equals i and the subchapter index
                            ' equals j is highlighted.
                            For Each nodeSub As TreeNode In node.Nodes

                                If node.Index = i And nodeSub.Index = j Then
                                    If Not oAktivSubChapterText Is Nothing Then
                                        oAktivSubChapterText.Copy()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    End If

                                    ''  Add new SubTitle
                                    If nodeSub.Index = 0 Then
                                        ' This is the same spacing as on the overview slides:
                                        ' chapter height plus spaceAfterChapter plus
                                        ' spaceBeforeSubChapter, all in centimetres converted by
                                        ' 28.3465.
                                        fTopToStart += CSng(oShape.Height + My.Settings.spaceAfterChapter * 28.3465)
                                        fTopToStart = fTopToStart + My.Settings.spaceBeforeSubChapter * 28.3465
                                    End If

                                    oShape = pActiveSlide.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    oShape.Left = oAktivSubChapterText.Left
                                    oShape.Top = fTopToStart
                                    sTitle = Split(nodeSub.Tag, "&&&")
                                    oShape.TextFrame.TextRange.Text = sTitle(0)
                                    fTopToStart += CSng(oShape.Height + My.Settings.spaceAfterSubChapter * 28.3465)

                                    ' move Slides
                                    sTitle = Split(nodeSub.Tag, "&&&")

                                    Dim iSavePosition As Integer

                                    iSavePosition = pActiveSlide.SlideIndex

                                    ' The content slides of the highlighted subchapter are moved
                                    ' behind the topic slide in the same way as those of a
                                    ' chapter, matched by the second part of the subchapter's tag.
                                    Dim pPart As CustomXMLPart = pCurrentPresentation.CustomXMLParts(My.Settings.outlineSlidePositionNamespaceUrn)
                                    pPart.NamespaceManager.AddNamespace("qs", My.Settings.outlineSlidePositionNamespaceUrn)
                                    Dim pX As CustomXMLNodes = pPart.SelectNodes("*/qs:outlineSlide")
                                    For Each pNode As Microsoft.Office.Core.CustomXMLNode In pX
                                        If CType(pNode.Attributes(1).Text, Integer) = CType(sTitle(1), Integer) Then
                                            For Each pChildNode As Microsoft.Office.Core.CustomXMLNode In pNode.ChildNodes
                                                '' Move the slide behind the agenda slide
                                                Dim oNoSlide As PowerPoint.Slide = Globals.ThisAddIn.Application.ActivePresentation.Slides.FindBySlideID(CType(pChildNode.Text, Integer))
                                                iSavePosition = iSavePosition + 1

                                                oNoSlide.MoveTo(iSavePosition)
                                                Me.mSlidePosition = iSavePosition
                                            Next pChildNode
                                        End If
                                    Next pNode

                                    ' A second record is added only on the topic slide for the
                                    ' first subchapter, on top of the chapter record made earlier
                                    ' on the same slide.
                                    If nodeSub.Index = 0 Then
                                        slidesCount = slidesCount + 1

                                        ReDim Preserve slidesCountArray(CInt(slidesCount))
                                        slidesCountArray(CInt(slidesCount)) = pActiveSlide.SlideNumber - 2
                                    End If

                                    ' This is numbering without page numbers: a subchapter marker
                                    ' is drawn behind the highlighted subchapter and sized to its
                                    ' text.
                                    If Not oAktivSubChapterMarker Is Nothing And oAktivSubChapterNumber Is Nothing Then
                                        oAktivSubChapterMarker.Copy()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign = pActiveSlide.Shapes.Paste()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign.Top = oShape.Top
                                        tempSign.Height = oShape.Height
                                    End If


                                    ' This is neither option checked: the _2 marker replaces the
                                    ' plain subchapter text. It takes that text's position and
                                    ' title, and the pasted text shape is deleted.
                                    If Not oAktivSubChapterMarker_2 Is Nothing And oAktivSubChapterMarker Is Nothing And oSubItemPageNumberMarker Is Nothing Then
                                        oAktivSubChapterMarker_2.Copy()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign = pActiveSlide.Shapes.Paste()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign.Left = oAktivSubChapterMarker_2.Left
                                        tempSign.Top = oShape.Top
                                        oShape.Delete()
                                        sTitle = Split(nodeSub.Tag, "&&&")
                                        tempSign.TextFrame.TextRange.Text = sTitle(0)
                                    End If


                                    ' This is numbering with page numbers: the marker is sized to
                                    ' the text, and the subchapter page number is sized to the
                                    ' marker.
                                    If Not oAktivSubChapterMarker Is Nothing And Not oAktivSubChapterNumber Is Nothing Then
                                        '' append ItemMarker to the firstSub
                                        oAktivSubChapterMarker.Copy()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign = pActiveSlide.Shapes.Paste()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign.Top = oShape.Top
                                        tempSign.Height = oShape.Height

                                        '' Read the Hight
                                        fChapterHeight = tempSign.Height

                                        '' Add Pagenumage
                                        oAktivSubChapterNumber.Copy()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign = pActiveSlide.Shapes.Paste()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign.Top = oShape.Top
                                        tempSign.Height = fChapterHeight
                                    End If

                                    ' This is page numbers without numbering: the _2 marker
                                    ' carries the title, the page-number marker takes the marker's
                                    ' height, and the plain text shape is removed at the end.
                                    If Not oAktivSubChapterMarker_2 Is Nothing And oAktivSubChapterMarker Is Nothing And Not oSubItemPageNumberMarker Is Nothing Then
                                        '' append ItemMarker to the firstSubPagenumber
                                        oAktivSubChapterMarker_2.Copy()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign = pActiveSlide.Shapes.Paste()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign.Left = oAktivSubChapterMarker_2.Left
                                        tempSign.Top = oShape.Top
                                        sTitle = Split(nodeSub.Tag, "&&&")
                                        tempSign.TextFrame.TextRange.Text = sTitle(0)

                                        fChapterHeight = tempSign.Height

                                        oSubItemPageNumberMarker.Copy()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign = pActiveSlide.Shapes.Paste()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign.Top = oShape.Top
                                        tempSign.Height = fChapterHeight
                                        oShape.Delete()
                                    End If

                                Else
                                    ' Non-highlighted subchapters use the inactive prototype. They
                                    ' follow the same vertical spacing as highlighted ones, so
                                    ' rows line up across topic slides.
                                    If Not oNotAktivSubChapter Is Nothing Then
                                        oNotAktivSubChapter.Copy()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    End If

                                    ''  Add new SubTitle
                                    If nodeSub.Index = 0 Then
                                        fTopToStart += CSng(oShape.Height + My.Settings.spaceAfterChapter * 28.3465)
                                        fTopToStart = fTopToStart + My.Settings.spaceBeforeSubChapter * 28.3465
                                    End If

                                    oShape = pActiveSlide.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                    oShape.Left = oNotAktivSubChapter.Left
                                    oShape.Top = fTopToStart
                                    sTitle = Split(nodeSub.Tag, "&&&")
                                    oShape.TextFrame.TextRange.Text = sTitle(0)
                                    fTopToStart += CSng(oShape.Height + My.Settings.spaceAfterSubChapter * 28.3465)

                                    ' This is numbering without page numbers: inactive subchapter
                                    ' text is recoloured with the scheme's fill colour.
                                    If Not oAktivSubChapterMarker Is Nothing And oAktivSubChapterNumber Is Nothing Then
                                        oShape.TextFrame.TextRange.Font.Color.SchemeColor = PpColorSchemeIndex.ppFill
                                    End If

                                    '' ========================
                                    If Not oAktivSubChapterMarker Is Nothing And Not oNotAktivSubChapterNumber Is Nothing Then
                                        oNotAktivSubChapterNumber.Copy()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign = pActiveSlide.Shapes.Paste()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign.Top = oShape.Top
                                        tempSign.Height = oShape.Height
                                    End If

                                    '' append Chapter text
                                    If oAktivSubChapterMarker Is Nothing And Not oNotAktivSubChapterNumber Is Nothing And oSubItemPageNumberMarker Is Nothing Then
                                        oNotAktivSubChapterNumber.Copy()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign = pActiveSlide.Shapes.Paste()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events

                                        tempSign.Top = oShape.Top
                                        tempSign.Height = oShape.Height
                                    End If

                                    '' append Chapter text
                                    If oAktivSubChapterMarker Is Nothing And Not oNotAktivSubChapterNumber Is Nothing And Not oSubItemPageNumberMarker Is Nothing Then
                                        oNotAktivSubChapterNumber.Copy()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events
                                        tempSign = pActiveSlide.Shapes.Paste()
                                        System.Windows.Forms.Application.DoEvents()          '' Allow the Ui to refresh / respond to events

                                        tempSign.Top = oShape.Top
                                        tempSign.Height = oShape.Height
                                    End If

                                End If

                                bSubChapterFound = True
                            Next nodeSub

                            ' This is the same end-of-chapter spacing rule as on the overview
                            ' slides. It is applied after each chapter drawn on a topic slide.
                            If bSubChapterFound Then
                                fTopToStart = fTopToStart + My.Settings.spaceBefeoreChapter * 28.3465

                                bSubChapterFound = False
                            Else
                                fTopToStart += CSng(oShape.Height + My.Settings.spaceAfterChapter * 28.3465)
                            End If

                        End If
                    Next node
                Next j
            Next i

        End If

        '' remove the original Slide
        oSlide.Delete()
        ' Deleting the original slide shifts every later slide up by one, so the cursor is moved
        ' back to keep pointing at the last generated slide.
        mSlidePosition = mSlidePosition - 1

        ' This runs only after all generated slides and the xmlDummy contents are in place.
        Call Me.writeOutlineCustomXml()



        ' The recorded topic-slide numbers are handed over, including the placeholder 0 at index
        ' 0.
        Call Me.writeSlidePageNumber(slidesCountArray)
        Finally
            ' Closing in Finally releases the template even when an exception occurs during
            ' generation. Its shapes must not be used after this point.
            pPresentation.Close()
        End Try

    End Sub

#End Region


End Class

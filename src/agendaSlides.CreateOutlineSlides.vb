' Builds outline slides in the active PowerPoint presentation from the form's tree of chapters and
' sub-chapters, using prototype shapes copied from a template presentation. It opens the template
' read-only and without a window, then chooses which template slide supplies the prototypes from
' the combination of the numbering and page-number check boxes. Shapes are copied through the
' clipboard onto slides inserted at mSlidePosition and stacked downward from the body shape's top.
' While drawing, it builds an XML tree in xmlDummy with the settings, the title and each slide's
' chapters. When topics are enabled it adds one highlighted slide per chapter and sub-chapter and
' collects slide numbers, then calls writeOutlineCustomXml and writeSlidePageNumber, logs any
' exception, and closes the template and the form.
Imports System.Xml
Imports office = Microsoft.Office.Core
Imports pp = Microsoft.Office.Interop.PowerPoint
Imports System.Runtime.InteropServices


Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Generates everything in one pass and depends on the form fields mSlidePosition and xmlDummy
    ''' and on TreeView1, whose top-level nodes are chapters and whose children are sub-chapters.
    ''' mSlidePosition is the slide index after which new slides go, and it grows by one per
    ''' inserted slide. Each node's Tag is split on "&amp;&amp;&amp;". Part 0 is the text written on
    ''' the slide, and part 2 is parsed with CInt as the chapter number. A Tag with fewer than three
    ''' parts, or with a non-numeric part 2, throws and ends in the Catch below.
    ''' </summary>
    Private Sub createOutlineSlides()

        ' Counts the entries added to pageNumberArray. It starts at the Long default of 0, so the
        ' first ReDim Preserve grows the array to two elements and fills index 1, leaving the
        ' initial 0 at index 0.
        Dim pageNumbercounter As Long
        ' Starts as Nothing so the Finally block can tell whether Presentations.Open succeeded
        ' before closing the template.
        Dim oPres As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
        ' Chapter number of the outline slide being filled in the first pass, compared with part 2
        ' of each top-level node's Tag.
        Dim CurrentChapter As Integer

        ' Any failure inside is logged by the Catch, and the Finally always closes the template if
        ' it was opened, and then the form. Slides inserted before a failure stay in the active
        ' presentation. The template is opened with ReadOnly true, Untitled false and WithWindow
        ' false, from the add-in's application path plus the resource folder and file name.
        Try
            'Load template library and find matching slide layout
            oPres = Globals.ThisAddIn.Application.Presentations.Open(Globals.ThisAddIn.myHelpers.getApplicationPath() & My.Resources.agendaLibraryPath & "\" & My.Resources.agendaTemplateName, office.MsoTriState.msoTrue, office.MsoTriState.msoFalse, office.MsoTriState.msoFalse)

            'load shapes for numbering chapter
            Dim numberingListAktivItemShape As pp.Shape = Nothing
            ' All prototype shapes start as Nothing, and only the blocks matching the check-box
            ' combination fill some of them. The topic pass later chooses which decorations to
            ' paste purely by testing which of these are Nothing, so a getShapeByNameTag call that
            ' returns Nothing also changes the chosen branch.
            Dim numberingListNotAktivItemShape As pp.Shape = Nothing

            'load aktiv and not actuev items
            Dim aktivItemShape As pp.Shape = Nothing
            ' Active and inactive variants of the chapter text shape. The active one is used for
            ' every chapter line in the first pass and for the highlighted chapter on topic
            ' slides.
            Dim notAktivItemShape As pp.Shape = Nothing
            ' Sub-chapter text variants. The active one's Left is also used to place inactive
            ' sub-chapter lines, so both styles share one x position.
            Dim aktivSubItemShape As pp.Shape = Nothing
            Dim notAktivSubItemShape As pp.Shape = Nothing

            'load shapes for chapter marker
            Dim chapterMarkerShape As pp.Shape = Nothing

            'load shapes for sub chapter marker
            Dim subItemMarkerShape As pp.Shape = Nothing

            'load shapes for chapter bullet
            Dim chapterBulletShape As pp.Shape = Nothing

            'load shapes for sub chapter bullet
            Dim subChapterBulletShape As pp.Shape = Nothing

            'load shapes for chapter pagenumber
            Dim aktivItemPageNumberShape As pp.Shape = Nothing
            ' The page-number prototypes are filled only by the two blocks that require
            ' chkPagesNumber to be checked, so they stay Nothing when page numbers are off.
            Dim notAktivItemPageNumberShape As pp.Shape = Nothing

            'load shapes for sub chapter pagenumber
            Dim aktivSubItemPageNumberShape As pp.Shape = Nothing
            Dim notAktivSubItemPageNumberShape As pp.Shape = Nothing

            'load shapes for page number positions
            Dim pageNumberMarkerShape As pp.Shape = Nothing
            ' Page-number position markers are loaded only when page numbers are on and numbering
            ' is off. In the topic pass, their presence is what separates that mode from numbering
            ' with page numbers.
            Dim subItemPageNumberMarkerShape As pp.Shape = Nothing


            ' Both numbering-only and numbering-with-page-numbers run this block against the
            ' numbering template slide. When both boxes are checked, the later block replaces
            ' every one of these values with shapes from its own template slide.
            If chkNumbering.Checked = True Then
                ' Each lookup indexes a template slide by the number stored in settings and
                ' searches it for a shape by name tag value. The slide is indexed anew for every
                ' lookup.
                numberingListAktivItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineAktivItemNumberNameTagValue)
                numberingListNotAktivItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineNotAktivItemNumberNameTagValue)

                'load aktiv and not actuev items
                aktivItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineAktivItemNameTagValue)
                ' These lookups use the same numbering template slide, so the active and inactive
                ' prototypes come from one slide.
                notAktivItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineNotAktivItemNameTagValue)
                aktivSubItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineAktivSubItemNameTagValue)
                notAktivSubItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineNotAktivSubItemNameTagValue)

                'load shapes for chapter marker
                chapterMarkerShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineItemMarkerNameTagValue)

                'load shapes for sub chapter marker
                subItemMarkerShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineSubItemMarkerNameTagValue)

            End If

            ' Plain mode, with neither numbering nor page numbers. The item-marker and
            ' sub-item-marker tags are loaded into the bullet variables rather than the marker
            ' variables. That choice later makes the topic pass paste bullets carrying text
            ' instead of lettered markers.
            If chkNumbering.Checked = False And chkPagesNumber.Checked = False Then
                'load aktiv and not actuev items
                aktivItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterObjectsSlideNumber), My.Settings.outlineAktivItemNameTagValue)
                notAktivItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterObjectsSlideNumber), My.Settings.outlineNotAktivItemNameTagValue)
                aktivSubItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterObjectsSlideNumber), My.Settings.outlineAktivSubItemNameTagValue)
                notAktivSubItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterObjectsSlideNumber), My.Settings.outlineNotAktivSubItemNameTagValue)

                'load shapes for chapter bullet
                chapterBulletShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterObjectsSlideNumber), My.Settings.outlineItemMarkerNameTagValue)

                'load shapes for sub chapter bullet
                subChapterBulletShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterObjectsSlideNumber), My.Settings.outlineSubItemMarkerNameTagValue)
            End If

            ' Numbering with page numbers. Every value from the first block is overwritten from
            ' this template slide, and the four page-number prototypes are added. The bullets and
            ' page-number position markers stay Nothing.
            If chkNumbering.Checked = True And chkPagesNumber.Checked = True Then
                'load shapes for numbering chapter
                numberingListAktivItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineAktivItemNumberNameTagValue)
                numberingListNotAktivItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineNotAktivItemNumberNameTagValue)

                'load aktiv and not actuev items
                aktivItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineAktivItemNameTagValue)
                notAktivItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineNotAktivItemNameTagValue)
                aktivSubItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineAktivSubItemNameTagValue)
                notAktivSubItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineNotAktivSubItemNameTagValue)

                'load shapes for chapter marker
                chapterMarkerShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineItemMarkerNameTagValue)

                'load shapes for sub chapter marker
                subItemMarkerShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineSubItemMarkerNameTagValue)
                'load shapes for page number
                aktivItemPageNumberShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineAktivItemPageNumberNameTagValue)
                ' Active and inactive page-number prototypes for chapter lines and for sub-chapter
                ' lines.
                notAktivItemPageNumberShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineNotAktivItemPageNumberNameTagValue)
                aktivSubItemPageNumberShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineAktivSubItemPageNumberNameTagValue)
                notAktivSubItemPageNumberShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineNotAktivSubItemPageNumberNameTagValue)
            End If

            ' Page numbers without numbering. Bullets, page-number prototypes and both page-number
            ' position markers come from this template slide, while the numbering-list and marker
            ' variables stay Nothing.
            If chkNumbering.Checked = False And chkPagesNumber.Checked = True Then
                'load aktiv and not actuev items
                aktivItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineAktivItemNameTagValue)
                notAktivItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineNotAktivItemNameTagValue)
                aktivSubItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineAktivSubItemNameTagValue)
                notAktivSubItemShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineNotAktivSubItemNameTagValue)

                'load shapes for chapter bullet
                chapterBulletShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineItemMarkerNameTagValue)

                'load shapes for sub chapter bullet
                subChapterBulletShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineSubItemMarkerNameTagValue)
                'load shapes for page number
                aktivItemPageNumberShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineAktivItemPageNumberNameTagValue)
                notAktivItemPageNumberShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineNotAktivItemPageNumberNameTagValue)
                aktivSubItemPageNumberShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineAktivSubItemPageNumberNameTagValue)
                notAktivSubItemPageNumberShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineNotAktivSubItemPageNumberNameTagValue)

                'load shapes for page number positions
                pageNumberMarkerShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineItemPageNumberMarkerNameTagValue)
                ' The sub-chapter counterpart, used only for sub-chapter lines on topic slides.
                subItemPageNumberMarkerShape = getShapeByNameTag(oPres.Slides(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineSubItemPageNumberMarkerNameTagValue)
            End If

            ' BodyShape comes from the template's body slide. Only its Top is used, as the y
            ' position where the first line of every generated slide begins.
            Dim BodyShape As pp.Shape = getShapeByNameTag(oPres.Slides(My.Settings.bodySlideNumber), My.Settings.bodyNameTagValue)


            ' AktLineTop is the running y position: each line is placed at it, and it then grows
            ' by the line's height plus spacing.
            Dim AktLineTop As Single = BodyShape.Top

            'calculate new empty outline slide
            calculateOutlineSlide()

            ' Tag chapter numbers are expected to start at 1. If the first node's part 2 were 2, a
            ' second slide would be inserted before anything is drawn, leaving the first outline
            ' slide empty.
            CurrentChapter = 1

            ' Copies template slide outlineTempSlideNumber into the active presentation after
            ' slide mSlidePosition. The start and end are equal, so exactly one slide is copied.
            ' The next line moves mSlidePosition onto the inserted slide so later inserts follow
            ' it.
            Globals.ThisAddIn.Application.ActivePresentation.Slides.InsertFromFile(oPres.FullName, mSlidePosition, My.Settings.outlineTempSlideNumber, My.Settings.outlineTempSlideNumber)

            mSlidePosition = mSlidePosition + 1

            ' Fetched by the advanced index, so this is the slide just inserted.
            Dim oTempSlide As pp.Slide = Globals.ThisAddIn.Application.ActivePresentation.Slides(mSlidePosition)

            ' SlideID stays with the slide even when indexes shift. Comparing it later tells
            ' whether drawing has moved to a newly inserted slide that needs its own slide element
            ' in the XML.
            Dim AktLineID As Integer = oTempSlide.SlideID

            ' The first line of each slide starts at the template body's top.
            AktLineTop = BodyShape.Top

            ' Holds the most recently pasted text line. Its Height drives the spacing after it,
            ' including where the next chapter starts.
            Dim NewShapeRange As pp.ShapeRange
            Dim outNode As System.Windows.Forms.TreeNode

            'create xml node

            Dim rootElement As XmlElement
            Dim pagenumberElement As XmlElement = Nothing

            Dim outlineElement As XmlElement
            Dim settingsElement As XmlElement
            Dim slidesElement As XmlElement
            Dim slideElement As XmlElement
            Dim itemsElement As XmlElement
            Dim itemElement As XmlElement
            Dim chapterElement As XmlElement
            Dim subChapterElement As XmlElement
            Dim slideAttribute As XmlAttribute

            ' Ends up as the document root. The settings, title and slides sections are all
            ' appended under it.
            Dim xmlChildNode As XmlNode

            Dim slideText As XmlText

            Dim nsm As XmlNamespaceManager = New XmlNamespaceManager(xmlDummy.NameTable)
            nsm.AddNamespace("", My.Settings.outlineNamespaceUrn)

            ' Requires xmlDummy to have no document element yet: an XmlDocument accepts only one,
            ' so a second root would make AppendChild throw. Every element here is qualified with
            ' the prefix qs and the namespace from settings.
            xmlChildNode = xmlDummy.CreateElement("qs:outline", My.Settings.outlineNamespaceUrn)
            xmlDummy.AppendChild(xmlChildNode)

            settingsElement = xmlDummy.CreateElement("qs:settings", My.Settings.outlineNamespaceUrn)
            xmlChildNode.AppendChild(settingsElement)

            rootElement = xmlDummy.CreateElement("qs:numberingVisible", My.Settings.outlineNamespaceUrn)
            settingsElement.AppendChild(rootElement)
            ' CreateTextNode takes a String, so the Boolean Checked value is stored as its text
            ' form, True or False.
            slideText = xmlDummy.CreateTextNode(chkNumbering.Checked)
            rootElement.AppendChild(slideText)

            rootElement = xmlDummy.CreateElement("qs:pagesNumberVisible", My.Settings.outlineNamespaceUrn)
            settingsElement.AppendChild(rootElement)
            slideText = xmlDummy.CreateTextNode(chkPagesNumber.Checked)
            rootElement.AppendChild(slideText)

            rootElement = xmlDummy.CreateElement("qs:topicsVisible", My.Settings.outlineNamespaceUrn)
            settingsElement.AppendChild(rootElement)
            slideText = xmlDummy.CreateTextNode(chkTopics.Checked)
            rootElement.AppendChild(slideText)


            ' An element with the same qualified name as the root, nested inside it, carries the
            ' title text from txtTitle.
            outlineElement = xmlDummy.CreateElement("qs:outline", My.Settings.outlineNamespaceUrn)
            xmlChildNode.AppendChild(outlineElement)
            slideText = xmlDummy.CreateTextNode(txtTitle.Text)
            outlineElement.AppendChild(slideText)


            ' Collects one slide element per generated slide, in insertion order.
            slidesElement = xmlDummy.CreateElement("qs:slides", My.Settings.outlineNamespaceUrn)
            xmlChildNode.AppendChild(slidesElement)

            'Next root element for outline chapter

            slideElement = xmlDummy.CreateElement("qs:slide", My.Settings.outlineNamespaceUrn)
            ' The first slide element is written before the loop for the slide already inserted,
            ' so the chapters drawn on that slide land in this items element.
            slidesElement.AppendChild(slideElement)
            slideAttribute = xmlDummy.CreateAttribute("slideId")
            slideElement.Attributes.Append(slideAttribute)
            ' The Integer SlideID becomes the attribute's string value.
            slideAttribute.Value = AktLineID

            itemsElement = xmlDummy.CreateElement("qs:items", My.Settings.outlineNamespaceUrn)
            slideElement.AppendChild(itemsElement)

            ' Shared with the topic pass. It is set once at least one sub-chapter line has been
            ' handled under the current chapter, and cleared after the spacing before the next
            ' chapter is added.
            Dim isFirstItemFound As Boolean = False
            Dim node As System.Windows.Forms.TreeNode

            ' First pass: each top-level node becomes a chapter line and each child a sub-chapter
            ' line. A new slide starts whenever a node's chapter number exceeds CurrentChapter.
            For Each node In TreeView1.Nodes

                ' Split again for each node. NodeText is later reused for the children's Tags, so
                ' it always holds the last node split.
                Dim NodeText() As String = Split(node.Tag, "&&&")

                ' CurrentChapter rises by exactly one per new slide. For example, nodes with
                ' chapter numbers 1, 1, 2 put the first two chapters on the first slide and the
                ' third on a freshly inserted slide.
                If CInt(NodeText(2)) > CurrentChapter Then
                    'found new Chapter insert new Slide
                    CurrentChapter = CurrentChapter + 1

                    ' Same insertion step as before the loop. mSlidePosition must advance right
                    ' after it so the new slide can be fetched by index.
                    Globals.ThisAddIn.Application.ActivePresentation.Slides.InsertFromFile(oPres.FullName, mSlidePosition, My.Settings.outlineTempSlideNumber, My.Settings.outlineTempSlideNumber)

                    mSlidePosition = mSlidePosition + 1

                    ' This slide now receives the following lines of this chapter and its
                    ' sub-chapters.
                    oTempSlide = Globals.ThisAddIn.Application.ActivePresentation.Slides(mSlidePosition)

                    ' The vertical position restarts at the body top on the new slide.
                    AktLineTop = BodyShape.Top

                End If

                ' The title is written on each loop pass, including on slides that already carry
                ' it. A slide without a title placeholder gets none.
                If oTempSlide.Shapes.HasTitle = office.MsoTriState.msoTrue Then
                    ' Add title.
                    oTempSlide.Shapes.Title.TextFrame.TextRange.Text = txtTitle.Text
                End If

                If aktivItemShape Is Nothing Then
                Else
                    'paste new Relationship
                    aktivItemShape.Copy()
                    ' DoEvents lets the form process pending window messages between the clipboard
                    ' copy and the paste. The same pairing surrounds every Copy and Paste in this
                    ' method.
                    System.Windows.Forms.Application.DoEvents()
                End If

                ' The pasted copy keeps the prototype's formatting, and its position and text are
                ' overwritten next.
                NewShapeRange = oTempSlide.Shapes.Paste
                System.Windows.Forms.Application.DoEvents()

                'set shape position
                NewShapeRange.Left = aktivItemShape.Left
                ' The x position comes from the prototype, and the y position from the running
                ' line position.
                NewShapeRange.Top = AktLineTop
                'set text
                NewShapeRange.TextFrame.TextRange.Text = NodeText(0)

                ' Loaded only in the two numbering modes, where it adds a letter label beside each
                ' chapter line.
                If numberingListAktivItemShape Is Nothing Then
                Else
                    numberingListAktivItemShape.Copy()
                    System.Windows.Forms.Application.DoEvents()

                    System.Windows.Forms.Application.DoEvents()
                    Dim numberShapeRange As pp.ShapeRange = oTempSlide.Shapes.Paste
                    System.Windows.Forms.Application.DoEvents()
                    ' Left is fixed at the helper's value for 15, and Top sits the helper's value
                    ' for 1.5 above the chapter line, so the label is placed slightly higher than
                    ' its text.
                    numberShapeRange.Left = Globals.ThisAddIn.myHelpers.mmToPt(15)
                    numberShapeRange.Top = NewShapeRange.Top - CSng(Globals.ThisAddIn.myHelpers.mmToPt(1.5))
                    ' The letter comes from the node's index among top-level nodes. Chr(65) is
                    ' "A", so index 0 gives A and index 3 gives D.
                    numberShapeRange.TextFrame.TextRange.Text = Chr(65 + CInt(node.Index))
                End If

                ' The page-number shape is pasted at the chapter line's Top. Its Left and text
                ' remain as they were pasted.
                If chkPagesNumber.Checked = True Then
                    ' paste Pagenumber
                    aktivItemPageNumberShape.Copy()
                    System.Windows.Forms.Application.DoEvents()
                    Dim pageNumberShapeRange As pp.ShapeRange = oTempSlide.Shapes.Paste
                    System.Windows.Forms.Application.DoEvents()
                    pageNumberShapeRange.Top = NewShapeRange.Top
                End If

                ' An unchanged ID means the chapter stays on the current slide, so only a new item
                ' is appended to the existing items element. A different ID means the chapter
                ' check above inserted a new slide.
                If AktLineID = oTempSlide.SlideID Then
                    'Slide ID is same as last iD so add chapter in exitsting Slide
                    itemElement = xmlDummy.CreateElement("qs:item", My.Settings.outlineNamespaceUrn)
                    ' Appended after the items already on this slide, keeping drawing order.
                    itemsElement.AppendChild(itemElement)

                    chapterElement = xmlDummy.CreateElement("qs:chapter", My.Settings.outlineNamespaceUrn)
                    itemElement.AppendChild(chapterElement)
                    slideText = xmlDummy.CreateTextNode(NodeText(0))
                    chapterElement.AppendChild(slideText)

                Else
                    'Slide ID is new so create new Slide
                    AktLineID = oTempSlide.SlideID

                    ' Opens a new slide element with its own items element, so each slide's
                    ' chapters are grouped under it.
                    slideElement = xmlDummy.CreateElement("qs:slide", My.Settings.outlineNamespaceUrn)
                    slidesElement.AppendChild(slideElement)
                    slideAttribute = xmlDummy.CreateAttribute("slideId")
                    slideElement.Attributes.Append(slideAttribute)
                    slideAttribute.Value = AktLineID

                    itemsElement = xmlDummy.CreateElement("qs:items", My.Settings.outlineNamespaceUrn)
                    slideElement.AppendChild(itemsElement)

                    'New slide is created so create new xml
                    itemElement = xmlDummy.CreateElement("qs:item", My.Settings.outlineNamespaceUrn)
                    itemsElement.AppendChild(itemElement)

                    chapterElement = xmlDummy.CreateElement("qs:chapter", My.Settings.outlineNamespaceUrn)
                    itemElement.AppendChild(chapterElement)
                    slideText = xmlDummy.CreateTextNode(node.Text)
                    chapterElement.AppendChild(slideText)

                End If

                ' then loop through chapter

                Dim subNode As System.Windows.Forms.TreeNode

                ' Handles this chapter's sub-chapters in tree order. Each one is added as a
                ' subChapter element under the chapter's item, after the chapter element.
                For Each subNode In node.Nodes
                    'add subnodes

                    If aktivSubItemShape Is Nothing Then
                    Else
                        aktivSubItemShape.Copy()
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    'check if subnode is the first node
                    If subNode.Index = 0 Then

                        'yes subnode is eirst add space after previous chapter
                        AktLineTop = AktLineTop + CSng(NewShapeRange.Height + (My.Settings.spaceAfterChapter * 28.3465))
                        ' lets Add spce bevor the chaoter
                        AktLineTop = AktLineTop + (My.Settings.spaceBeforeSubChapter * 28.3465)
                    Else
                        'not the first subnode
                    End If

                    ' For the first sub-chapter, AktLineTop has just moved past the chapter line:
                    ' its Height plus spaceAfterChapter and spaceBeforeSubChapter, each scaled by
                    ' 28.3465. With Height 30 and both settings 0.5, that is 30 + 14.17325 +
                    ' 14.17325 = 58.3465 below the chapter's top. Later sub-chapters need no extra
                    ' step because each one already advances past itself.
                    NewShapeRange = oTempSlide.Shapes.Paste()
                    System.Windows.Forms.Application.DoEvents()
                    ' Sub-chapter lines take their x position from the active sub-item prototype.
                    NewShapeRange.Left = aktivSubItemShape.Left

                    NewShapeRange.Top = AktLineTop

                    ' NodeText now holds the sub-node's parts. The next top-level iteration splits
                    ' its own Tag again.
                    NodeText = Split(subNode.Tag, "&&&")

                    ' After the text is set, AktLineTop advances by this line's Height plus
                    ' spaceAfterSubChapter times 28.3465. For example, Height 20 and setting 0.3
                    ' give 20 + 8.50395 = 28.50395.
                    NewShapeRange.TextFrame.TextRange.Text = NodeText(0)

                    'subnode pasted add space after
                    AktLineTop = AktLineTop + CSng(NewShapeRange.Height + (My.Settings.spaceAfterSubChapter * 28.3465))

                    'create xml node
                    subChapterElement = xmlDummy.CreateElement("qs:subChapter", My.Settings.outlineNamespaceUrn)
                    ' Goes under the current item, which is the one created for this chapter in
                    ' whichever branch ran above.
                    itemElement.AppendChild(subChapterElement)
                    slideText = xmlDummy.CreateTextNode(NodeText(0))
                    subChapterElement.AppendChild(slideText)


                    ' The sub-chapter's page number is pasted at that line's Top.
                    If chkPagesNumber.Checked = True Then
                        'paste Pagenumber at new Position
                        aktivSubItemPageNumberShape.Copy()
                        System.Windows.Forms.Application.DoEvents()
                        Dim subPageNumberShapeRange As pp.ShapeRange = oTempSlide.Shapes.Paste
                        System.Windows.Forms.Application.DoEvents()
                        subPageNumberShapeRange.Top = NewShapeRange.Top
                    End If

                    ' Set for every sub-chapter drawn, so the spacing below knows the chapter had
                    ' children.
                    isFirstItemFound = True

                Next

                ' After sub-chapters, AktLineTop is already below the last one, so only
                ' spaceBefeoreChapter is added. With no children it still sits at the chapter's
                ' top and must skip the chapter line. For example, Height 30 and spaceAfterChapter
                ' 0.2 give 30 + 5.6693 = 35.6693.
                If isFirstItemFound = True Then
                    'first subnode pasted add space before Chapter
                    AktLineTop = AktLineTop + (My.Settings.spaceBefeoreChapter * 28.3465)
                    ' Cleared so the next chapter starts with the flag off.
                    isFirstItemFound = False
                Else
                    'no subnode pasted add space after Chapter
                    AktLineTop = AktLineTop + CSng(NewShapeRange.Height + (My.Settings.spaceAfterChapter * 28.3465))
                End If
            Next

            ' Index 0 holds 0 before any entry is added, and entries fill indexes 1 through
            ' pageNumbercounter.
            Dim pageNumberArray() As Long = {0}

            ' Topic pass: adds one slide per chapter and sub-chapter. Each repeats the outline of
            ' the chapters sharing the current chapter's number, drawing the current entry in the
            ' active style and the rest in the inactive style.
            If chkTopics.Checked = True Then

                Dim firstChapterSlideCreate As Boolean = False
                Dim firstChapterRangeObject As pp.ShapeRange = Nothing

                Dim firstChapterInsertSlideCreate As Boolean = False

                Dim chapterIndex As Integer = 0

                isFirstItemFound = False

                ' Height of the last chapter text or bullet. It is reused so the page-number
                ' shapes pasted beside it get the same height.
                Dim firstSubChapterInsertheight As Single

                Dim subChapterIndex As Integer

                ' Walks top-level nodes by index, so chapterIndex can be matched against
                ' topicNode.Index to find the active chapter.
                For chapterIndex = 0 To TreeView1.Nodes.Count - 1
                    Dim nodeCollectionCount As Integer

                    ' outNode is the chapter this group of slides highlights.
                    outNode = TreeView1.Nodes(chapterIndex)

                    nodeCollectionCount = outNode.Nodes.Count

                    ' A chapter without sub-chapters still needs one slide, so the count is raised
                    ' to 1. subChapterIndex 0 then matches no child, and only the chapter line is
                    ' active.
                    If nodeCollectionCount = 0 Then
                        nodeCollectionCount = 1
                    End If

                    ' One slide per sub-chapter. A chapter with 3 children gets 3 slides with
                    ' child 0, 1 and 2 active in turn, and a chapter with none gets 1.
                    For subChapterIndex = 0 To nodeCollectionCount - 1

                        ' Each topic slide is a fresh copy of the same template slide, inserted
                        ' after the previous one.
                        Globals.ThisAddIn.Application.ActivePresentation.Slides.InsertFromFile(oPres.FullName, mSlidePosition, My.Settings.outlineTempSlideNumber, My.Settings.outlineTempSlideNumber)

                        mSlidePosition = mSlidePosition + 1

                        ' The slide just inserted, fetched by the advanced index.
                        oTempSlide = Globals.ThisAddIn.Application.ActivePresentation.Slides(mSlidePosition)
                        If oTempSlide.Shapes.HasTitle = office.MsoTriState.msoTrue Then
                            ' Add title.
                            oTempSlide.Shapes.Title.TextFrame.TextRange.Text = txtTitle.Text
                        End If

                        ' Every topic slide starts drawing at the body top.
                        AktLineTop = BodyShape.Top

                        ' Every top-level node is visited on each slide, but only those whose
                        ' chapter number equals outNode's are drawn.
                        For Each topicNode As System.Windows.Forms.TreeNode In TreeView1.Nodes

                            ' The slide ID changes only on the first visited node of a new slide,
                            ' so one slide element is appended per topic slide. Unlike the first
                            ' pass, no items are written under it.
                            If AktLineID = oTempSlide.SlideID Then
                            Else
                                'Slide ID is new so create new Slide
                                AktLineID = oTempSlide.SlideID

                                slideElement = xmlDummy.CreateElement("qs:slide", My.Settings.outlineNamespaceUrn)
                                slidesElement.AppendChild(slideElement)
                                slideAttribute = xmlDummy.CreateAttribute("slideId")
                                slideElement.Attributes.Append(slideAttribute)
                                slideAttribute.Value = AktLineID

                            End If

                            ' Takes the visited node's chapter number first, then reuses NodeText
                            ' for outNode's Tag so that part 2 of both can be compared.
                            Dim NodeText() As String = Split(topicNode.Tag, "&&&")
                            Dim nodeChapter As Integer = CInt(NodeText(2))
                            NodeText = Split(outNode.Tag, "&&&")

                            'compare Chapter with outline Chapter
                            If nodeChapter = CInt(NodeText(2)) Then

                                'IF original chapter then add item else add subItem
                                If topicNode.Index = chapterIndex Then

                                    ' The visited node is the slide's active chapter when its
                                    ' index equals chapterIndex, and it is drawn with the active
                                    ' prototype.
                                    If aktivItemShape Is Nothing Then
                                    Else
                                        'paste new item Relationship
                                        aktivItemShape.Copy()
                                        System.Windows.Forms.Application.DoEvents()
                                    End If

                                    ' Pastes whatever the last Copy put on the clipboard.
                                    NewShapeRange = oTempSlide.Shapes.Paste
                                    System.Windows.Forms.Application.DoEvents()

                                    'set shape position
                                    NewShapeRange.Left = aktivItemShape.Left
                                    ' Placed at the running position, which starts at the body top
                                    ' on each topic slide.
                                    NewShapeRange.Top = AktLineTop

                                    'set text 
                                    NodeText = Split(topicNode.Tag, "&&&")

                                    NewShapeRange.TextFrame.TextRange.Text = NodeText(0)

                                    ' Saved so later decorations can match the chapter line's
                                    ' height.
                                    firstSubChapterInsertheight = NewShapeRange.Height

                                    'try to add pagenumber slide
                                    pageNumbercounter = pageNumbercounter + 1
                                    ' Each drawing of the active chapter line adds an entry, so a
                                    ' chapter with three sub-chapters contributes three chapter
                                    ' entries. ReDim Preserve grows the array by one and keeps
                                    ' earlier values.
                                    ReDim Preserve pageNumberArray(pageNumbercounter)
                                    ' Stores the number of the slide before this topic slide. A
                                    ' topic slide at number 8 records 7.
                                    pageNumberArray(pageNumbercounter) = oTempSlide.SlideNumber - 1

                                    ' add numbering and marker
                                    If numberingListAktivItemShape Is Nothing = False AndAlso chapterMarkerShape Is Nothing = False AndAlso aktivSubItemPageNumberShape Is Nothing = True Then
                                        numberingListAktivItemShape.Copy()
                                        System.Windows.Forms.Application.DoEvents()
                                        ' firstChapterRangeObject is reused for each decoration
                                        ' pasted, and each block reads only what it just pasted.
                                        firstChapterRangeObject = oTempSlide.Shapes.Paste
                                        System.Windows.Forms.Application.DoEvents()

                                        firstChapterRangeObject.Left = Globals.ThisAddIn.myHelpers.mmToPt(15)
                                        firstChapterRangeObject.Top = NewShapeRange.Top - CSng(Globals.ThisAddIn.myHelpers.mmToPt(1.5))
                                        firstChapterRangeObject.TextFrame.TextRange.Text = Chr(65 + CInt(topicNode.Index))

                                        chapterMarkerShape.Copy()
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject = oTempSlide.Shapes.Paste
                                        System.Windows.Forms.Application.DoEvents()
                                        ' Only Top is set, so the marker keeps its pasted Left.
                                        firstChapterRangeObject.Top = NewShapeRange.Top - CSng(Globals.ThisAddIn.myHelpers.mmToPt(1.5))
                                    End If

                                    ' Plain mode: a bullet is loaded, but no chapter marker and no
                                    ' page-number marker. outNode is the same node as topicNode
                                    ' here because their indexes match, so the bullet carries this
                                    ' chapter's text.
                                    If chapterBulletShape Is Nothing = False And chapterMarkerShape Is Nothing And pageNumberMarkerShape Is Nothing Then
                                        'paste bullet at new Position
                                        chapterBulletShape.Copy()
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject = oTempSlide.Shapes.Paste
                                        firstChapterRangeObject.Left = chapterBulletShape.Left
                                        firstChapterRangeObject.Top = NewShapeRange.Top

                                        NodeText = Split(outNode.Tag, "&&&")

                                        firstChapterRangeObject.TextFrame.TextRange.Text = NodeText(0)
                                    End If

                                    ' Numbering with page numbers: the letter label, the chapter
                                    ' marker and the active page-number shape, all aligned to the
                                    ' chapter line.
                                    If numberingListAktivItemShape Is Nothing = False And chapterMarkerShape Is Nothing = False And aktivItemPageNumberShape Is Nothing = False Then
                                        numberingListAktivItemShape.Copy()
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject = oTempSlide.Shapes.Paste
                                        System.Windows.Forms.Application.DoEvents()

                                        firstChapterRangeObject.Left = Globals.ThisAddIn.myHelpers.mmToPt(15)
                                        firstChapterRangeObject.Top = NewShapeRange.Top - CSng(Globals.ThisAddIn.myHelpers.mmToPt(1.5))
                                        firstChapterRangeObject.TextFrame.TextRange.Text = Chr(65 + CInt(topicNode.Index))

                                        chapterMarkerShape.Copy()
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject = oTempSlide.Shapes.Paste
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject.Top = NewShapeRange.Top - CSng(Globals.ThisAddIn.myHelpers.mmToPt(1.5))

                                        'add pagenumber
                                        aktivItemPageNumberShape.Copy()
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject = oTempSlide.Shapes.Paste
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject.Top = NewShapeRange.Top
                                    End If

                                    ' Page numbers without numbering: a bullet with the chapter
                                    ' text, then the page-number position marker at the line's
                                    ' Top.
                                    If chapterBulletShape Is Nothing = False And chapterMarkerShape Is Nothing And pageNumberMarkerShape Is Nothing = False Then
                                        'paste bullet at new Position
                                        chapterBulletShape.Copy()
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject = oTempSlide.Shapes.Paste()
                                        System.Windows.Forms.Application.DoEvents()

                                        firstChapterRangeObject.Left = chapterBulletShape.Left
                                        firstChapterRangeObject.Top = NewShapeRange.Top

                                        NodeText = Split(topicNode.Tag, "&&&")

                                        firstChapterRangeObject.TextFrame.TextRange.Text = NodeText(0)
                                        ' The bullet's height is kept for the marker pasted next.
                                        firstSubChapterInsertheight = firstChapterRangeObject.Height

                                        'add pagenumber marker
                                        pageNumberMarkerShape.Copy()
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject = oTempSlide.Shapes.Paste
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject.Top = NewShapeRange.Top
                                        ' Stretched to the bullet's height so the marker spans the
                                        ' same line.
                                        firstChapterRangeObject.Height = firstSubChapterInsertheight
                                    End If

                                Else

                                    'not the original chapter

                                    If notAktivItemShape Is Nothing Then
                                    Else
                                        ' Chapters other than the active one use the inactive
                                        ' prototype and take their x position from it.
                                        notAktivItemShape.Copy()
                                        System.Windows.Forms.Application.DoEvents()
                                    End If

                                    NewShapeRange = oTempSlide.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()

                                    'set shape position
                                    NewShapeRange.Left = notAktivItemShape.Left
                                    NewShapeRange.Top = AktLineTop

                                    NodeText = Split(topicNode.Tag, "&&&")

                                    NewShapeRange.TextFrame.TextRange.Text = NodeText(0)

                                    ' Kept so the inactive page number can match this line's
                                    ' height.
                                    firstSubChapterInsertheight = NewShapeRange.Height

                                    ' Inactive chapters still get letter labels in the numbering
                                    ' modes, from the inactive numbering prototype.
                                    If numberingListNotAktivItemShape Is Nothing Then
                                    Else
                                        ' paste new item
                                        numberingListNotAktivItemShape.Copy()
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject = oTempSlide.Shapes.Paste
                                        System.Windows.Forms.Application.DoEvents()

                                        firstChapterRangeObject.Left = Globals.ThisAddIn.myHelpers.mmToPt(15)
                                        firstChapterRangeObject.Top = NewShapeRange.Top - CSng(Globals.ThisAddIn.myHelpers.mmToPt(1.5))
                                        firstChapterRangeObject.TextFrame.TextRange.Text = Chr(65 + CInt(topicNode.Index))
                                    End If

                                    ' With page numbers on and no page-number marker, which is the
                                    ' numbering-with-page-numbers mode, only the inactive page
                                    ' number is pasted, at the line's Top.
                                    If notAktivItemPageNumberShape Is Nothing = False And pageNumberMarkerShape Is Nothing Then
                                        ' paste Pagenumber
                                        notAktivItemPageNumberShape.Copy()
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject = oTempSlide.Shapes.Paste
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject.Top = NewShapeRange.Top
                                    End If

                                    ' With the page-number marker loaded, which is the
                                    ' page-numbers-without-numbering mode, the inactive page
                                    ' number also takes the chapter line's height.
                                    If notAktivItemPageNumberShape Is Nothing = False And pageNumberMarkerShape Is Nothing = False Then
                                        ' paste Pagenumber
                                        notAktivItemPageNumberShape.Copy()
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject = oTempSlide.Shapes.Paste
                                        System.Windows.Forms.Application.DoEvents()
                                        firstChapterRangeObject.Top = NewShapeRange.Top
                                        firstChapterRangeObject.Height = firstSubChapterInsertheight
                                    End If

                                End If

                                'Find SubChapters from Chapter
                                For Each subNode As System.Windows.Forms.TreeNode In topicNode.Nodes
                                    ' Sub-chapters of every drawn chapter are listed. Only the
                                    ' child at subChapterIndex of the active chapter is drawn
                                    ' active, and all others are drawn inactive.
                                    If topicNode.Index = chapterIndex And subNode.Index = subChapterIndex Then
                                        'paste aktive subitem
                                        If aktivSubItemShape Is Nothing Then
                                        Else
                                            aktivSubItemShape.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                        End If

                                        'check if subnode is the first node
                                        If subNode.Index = 0 Then

                                            'yes subnode is eirst add space after previous chapter
                                            AktLineTop = AktLineTop + CSng(NewShapeRange.Height + (My.Settings.spaceAfterChapter * 28.3465))
                                            ' lets Add spce bevor the chaoter
                                            AktLineTop = AktLineTop + (My.Settings.spaceBeforeSubChapter * 28.3465)
                                        Else
                                            'not the first subnode
                                        End If

                                        ' The spacing before this line follows the first pass: the
                                        ' first sub-chapter moves past the chapter line plus both
                                        ' spacing settings.
                                        NewShapeRange = oTempSlide.Shapes.Paste()
                                        System.Windows.Forms.Application.DoEvents()
                                        ' Same x position rule as the first pass.
                                        NewShapeRange.Left = aktivSubItemShape.Left

                                        NewShapeRange.Top = AktLineTop

                                        NodeText = Split(subNode.Tag, "&&&")

                                        ' AktLineTop then advances past this line using the same
                                        ' sub-chapter spacing as the first pass.
                                        NewShapeRange.TextFrame.TextRange.Text = NodeText(0)

                                        'subnode pasted add space after
                                        AktLineTop = AktLineTop + CSng(NewShapeRange.Height + (My.Settings.spaceAfterSubChapter * 28.3465))

                                        ' Numbering-only mode: the sub-item marker is pasted at
                                        ' the sub-chapter's Top and stretched to its Height.
                                        If subItemMarkerShape Is Nothing = False And aktivSubItemPageNumberShape Is Nothing Then
                                            'paste marker at new Position
                                            subItemMarkerShape.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject = oTempSlide.Shapes.Paste
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject.Top = NewShapeRange.Top
                                            firstChapterRangeObject.Height = NewShapeRange.Height
                                        End If

                                        ' Plain mode: a sub-chapter bullet carrying the
                                        ' sub-chapter text.
                                        If subChapterBulletShape Is Nothing = False And subItemMarkerShape Is Nothing And subItemPageNumberMarkerShape Is Nothing Then
                                            'paste bullet at new Position
                                            subChapterBulletShape.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject = oTempSlide.Shapes.Paste
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject.Left = subChapterBulletShape.Left
                                            firstChapterRangeObject.Top = NewShapeRange.Top

                                            NodeText = Split(subNode.Tag, "&&&")

                                            firstChapterRangeObject.TextFrame.TextRange.Text = NodeText(0)
                                        End If

                                        ' Numbering with page numbers: the marker plus the active
                                        ' sub-item page number, both given the sub-chapter line's
                                        ' height.
                                        If subItemMarkerShape Is Nothing = False And aktivSubItemPageNumberShape Is Nothing = False Then
                                            'paste marker at new Position
                                            subItemMarkerShape.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject = oTempSlide.Shapes.Paste
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject.Top = NewShapeRange.Top
                                            firstChapterRangeObject.Height = NewShapeRange.Height
                                            ' The marker's height is saved so the page number
                                            ' pasted next gets the same height.
                                            firstSubChapterInsertheight = firstChapterRangeObject.Height

                                            'add pagenumber
                                            aktivSubItemPageNumberShape.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject = oTempSlide.Shapes.Paste
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject.Top = NewShapeRange.Top
                                            firstChapterRangeObject.Height = firstSubChapterInsertheight
                                        End If

                                        ' Page numbers without numbering: a bullet with the text,
                                        ' then the page-number position marker sized to the
                                        ' bullet.
                                        If subChapterBulletShape Is Nothing = False And subItemMarkerShape Is Nothing And subItemPageNumberMarkerShape Is Nothing = False Then
                                            'paste bullet at new Position
                                            subChapterBulletShape.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject = oTempSlide.Shapes.Paste
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject.Left = subChapterBulletShape.Left
                                            firstChapterRangeObject.Top = NewShapeRange.Top

                                            NodeText = Split(subNode.Tag, "&&&")

                                            firstChapterRangeObject.TextFrame.TextRange.Text = NodeText(0)
                                            firstSubChapterInsertheight = firstChapterRangeObject.Height

                                            'add pagenumber marker
                                            subItemPageNumberMarkerShape.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject = oTempSlide.Shapes.Paste
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject.Top = NewShapeRange.Top
                                            firstChapterRangeObject.Height = firstSubChapterInsertheight
                                        End If

                                        ' The first sub-chapter adds one more entry besides the
                                        ' chapter's own. A chapter with two children drawn on
                                        ' slides 5 and 6 records 4, 4 and 5: two entries from
                                        ' slide 5 and one from slide 6.
                                        If subNode.Index = 0 Then
                                            'try to add pagenumber slide
                                            pageNumbercounter = pageNumbercounter + 1
                                            ReDim Preserve pageNumberArray(pageNumbercounter)
                                            ' Equals the chapter entry from this same slide, since
                                            ' both read this slide's number.
                                            pageNumberArray(pageNumbercounter) = oTempSlide.SlideNumber - 1
                                        End If

                                    Else
                                        ' Add Subchapter

                                        If notAktivSubItemShape Is Nothing = False Then
                                            ' Inactive sub-chapters use the inactive prototype but
                                            ' take their x position from the active sub-item
                                            ' prototype, so both styles align.
                                            notAktivSubItemShape.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                        End If

                                        'check if subnode is the first node
                                        If subNode.Index = 0 Then

                                            'yes subnode is eirst add space after previous chapter
                                            AktLineTop = AktLineTop + CSng(NewShapeRange.Height + (My.Settings.spaceAfterChapter * 28.3465))
                                            ' lets Add spce bevor the chaoter
                                            AktLineTop = AktLineTop + (My.Settings.spaceBeforeSubChapter * 28.3465)
                                        Else
                                            'not the first subnode
                                        End If

                                        NewShapeRange = oTempSlide.Shapes.Paste()
                                        System.Windows.Forms.Application.DoEvents()
                                        NewShapeRange.Left = aktivSubItemShape.Left

                                        NewShapeRange.Top = AktLineTop

                                        NodeText = Split(subNode.Tag, "&&&")

                                        ' The text is set before AktLineTop advances by this
                                        ' line's Height plus the sub-chapter spacing.
                                        NewShapeRange.TextFrame.TextRange.Text = NodeText(0)

                                        'subnode pasted add space after
                                        AktLineTop = AktLineTop + CSng(NewShapeRange.Height + (My.Settings.spaceAfterSubChapter * 28.3465))

                                        ' add notAktivpagenumber
                                        If subItemMarkerShape Is Nothing = False And notAktivSubItemPageNumberShape Is Nothing = False Then
                                            notAktivSubItemPageNumberShape.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject = oTempSlide.Shapes.Paste
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject.Top = NewShapeRange.Top
                                            firstChapterRangeObject.Height = NewShapeRange.Height
                                        End If

                                        If subItemMarkerShape Is Nothing And notAktivSubItemPageNumberShape Is Nothing = False And subItemPageNumberMarkerShape Is Nothing Then
                                            notAktivSubItemPageNumberShape.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject = oTempSlide.Shapes.Paste
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject.Top = NewShapeRange.Top
                                            firstChapterRangeObject.Height = NewShapeRange.Height
                                        End If

                                        ' Page numbers without numbering: the inactive page number
                                        ' at the sub-chapter's Top and Height.
                                        If subItemMarkerShape Is Nothing And notAktivSubItemPageNumberShape Is Nothing = False And subItemPageNumberMarkerShape Is Nothing = False Then
                                            notAktivSubItemPageNumberShape.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject = oTempSlide.Shapes.Paste
                                            System.Windows.Forms.Application.DoEvents()
                                            firstChapterRangeObject.Top = NewShapeRange.Top
                                            firstChapterRangeObject.Height = NewShapeRange.Height
                                        End If

                                    End If

                                    ' Set for every sub-chapter visited, active or not.
                                    isFirstItemFound = True
                                Next

                                ' Same spacing rule as the first pass, applied after each drawn
                                ' chapter on a topic slide.
                                If isFirstItemFound = True Then
                                    'first subnode pasted add space before Chapter
                                    AktLineTop = AktLineTop + (My.Settings.spaceBefeoreChapter * 28.3465)
                                    ' Cleared before the next visited chapter.
                                    isFirstItemFound = False
                                Else
                                    ' No sub-chapters were drawn, so the position skips the
                                    ' chapter line's Height plus spaceAfterChapter.
                                    AktLineTop = AktLineTop + CSng(NewShapeRange.Height + (My.Settings.spaceAfterChapter * 28.3465))
                                End If

                            End If

                        Next

                    Next
                Next

            End If

            'Write Outline XML to Customdata
            writeOutlineCustomXml()
            ' Both writes follow the loops, so they run only after all slides exist and the XML
            ' tree is complete. The array passed here still carries its leading 0 at index 0.
            writeSlidePageNumber(pageNumberArray)

        Catch ex As Exception
            ' A failure while logging is swallowed, so the Finally block still runs.
            Try
                ' The entry records the method name from reflection, the exception message and the
                ' stack trace.
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)

            Catch exx As Exception
            End Try

        Finally
            'closing Template Presentation
            If oPres Is Nothing = False Then
                ' The prototypes were only copied from the template, so closing it leaves the
                ' pasted shapes in the active presentation.
                oPres.Close()
            End If

            ' Close dialog
            Close()
        End Try

    End Sub

End Class

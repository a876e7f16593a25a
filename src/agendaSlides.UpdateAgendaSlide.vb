Imports Microsoft.Office.Core
Imports Office = Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Replaces the slide with ID iSlideId by slides built from the agenda template. It first adds
    ''' overview slides filled with the rows of TreeView2, then optionally one slide per topic with
    ''' that topic's linked slides moved behind it. Finally it deletes the old slide and writes the
    ''' agenda XML. The dialog closes at the end whether or not an error occurred.
    ''' </summary>
    Private Sub updateAgendaSlide(ByVal iSlideId As Integer)
        ' agendaTemplate starts as Nothing so the Finally block can tell whether the template was
        ' ever opened. When FindBySlideID or Presentations.Open throws, it is still Nothing, and
        ' the Finally block skips the Close call and only closes the dialog.
        Dim agendaTemplate As PowerPoint.Presentation = Nothing
        ' This presentation is captured once and is only used to read the slide-position XML part;
        ' inserts, moves and the delete all go through ActivePresentation.
        Dim qsPresentation As PowerPoint.Presentation = Globals.ThisAddIn.Application.ActivePresentation
        ' tempSlide is the slide that receives pasted cells: each overview slide in turn, then
        ' each topic slide. It is always read by index from ActivePresentation right after
        ' InsertFromFile, at the index that InsertFromFile has just filled, so it refers to the
        ' slide just inserted.
        Dim tempSlide As PowerPoint.Slide
        ' agendaRowHeight collects the tallest matching cell of the row just pasted, and that
        ' height is then written back to every matching cell. It goes back to 0 after each row, so
        ' one tall row does not stretch the rows after it.
        Dim agendaRowHeight As Integer
        Dim tempFontSize As Single
        Dim workItemSplit As Single
        ' iTimesFound counts the cells pasted on the current slide, one per visible column per
        ' row. It restarts at 0 on every new overview or topic slide and sets where the height
        ' scans start. With three visible columns and two rows, it reaches 6.
        Dim iTimesFound As Integer
        ' iSlideItemCount is the number of overview slides inserted so far. It starts at 1 because
        ' the first overview slide is inserted before the item loop runs. It is compared with Tag
        ' field 6 of each item to decide when another overview slide is needed.
        Dim iSlideItemCount As Integer
        ' The queries on the slide-position Custom XML part go through that part's own
        ' NamespaceManager, not this one. This manager is built on xmlDummy's name table.
        Dim xmlNamespaceMgr As System.Xml.XmlNamespaceManager
        ' These are the four plain column shapes. On overview slides their Left values place every
        ' cell of their column. On topic slides they are pasted as the cells of every row except
        ' the current topic's own row.
        Dim shpTime As PowerPoint.Shape
        Dim shpItem As PowerPoint.Shape
        Dim shpResponsible As PowerPoint.Shape
        Dim shpLocation As PowerPoint.Shape
        ' The marker shapes draw the current topic's own row on a topic slide. Each is pasted at
        ' its own Left from the template, not at a column shape's Left.
        Dim shpTimeMarker As PowerPoint.Shape
        Dim shpItemMarker As PowerPoint.Shape
        Dim shpResponsibleMarker As PowerPoint.Shape
        Dim shpLocationMarker As PowerPoint.Shape
        ' The overview shapes are what is pasted into the rows of the overview slides. In a
        ' combination with hidden columns, the matching overview shapes stay Nothing and their
        ' paste blocks are skipped.
        Dim shpTimeOverview As PowerPoint.Shape
        Dim shpItemOverview As PowerPoint.Shape
        Dim shpresponsibleOverview As PowerPoint.Shape
        Dim shpLocationOverview As PowerPoint.Shape
        ' pptRange holds the range returned by the latest Paste. When a row is finished, its
        ' Height is the height of the last cell pasted in that row, and that height sets how far
        ' shapeTop moves down.
        Dim pptRange As PowerPoint.ShapeRange
        Dim SingleHeigthRange As Integer
        ' SlideItemCounter is a 1-based index into tempSlide.Shapes. Both height passes use it,
        ' the one that finds the tallest cell and the one that writes the height back.
        Dim SlideItemCounter As Integer
        Dim shapeToCol As PowerPoint.Shape
        Dim shapeFrCol As PowerPoint.Shape
        Dim leftpos As Integer
        ' var holds one TreeNode Tag split on "&&&". It is split again right before the fields are
        ' read for each cell and for the XML, always from the node being drawn or written.
        Dim var As String()
        Dim ishapeCount As Integer
        Dim bodyShape As PowerPoint.Shape
        ' shapeTop is the Top of the row being pasted, in points. It goes back to the body shape's
        ' Top on each new slide and moves down after each finished row.
        Dim shapeTop As Single
        Dim oldSlidePosition As Integer
        Dim xmlTreeNode As System.Windows.Forms.TreeNode
        Dim xmlAttribute As System.Xml.XmlAttribute
        ' Despite its name, xmlChildNodeSlides holds the document element qs:agenda. The settings
        ' element, the title element and the qs:slides container all hang directly under it.
        Dim xmlChildNodeSlides As System.Xml.XmlNode
        ' xmlChildNodeSlide holds the qs:slides container. Every qs:slide element, for overview
        ' slides and topic slides alike, is appended to it.
        Dim xmlChildNodeSlide As System.Xml.XmlNode
        Dim xmlChildNodeItem As System.Xml.XmlNode
        ' xmlChildNodeItems points at the qs:items element of the overview qs:slide opened most
        ' recently. Every later item of that same slide is appended here.
        Dim xmlChildNodeItems As System.Xml.XmlNode
        Dim xmlChildNodeSettings As System.Xml.XmlNode
        Dim xmlChildNodeSetting As System.Xml.XmlNode
        Dim xmlChildNodeSetting2 As System.Xml.XmlNode
        Dim xmlElementAgenda As System.Xml.XmlElement
        Dim xmltext As System.Xml.XmlText
        ' xmlNode holds the qs:slide element opened most recently, for an overview slide or for a
        ' topic slide.
        Dim xmlNode As System.Xml.XmlNode
        Dim NewGroupedShapeCreated As Boolean
        ' CustomXmlPart is the presentation's slide-position part. It is looked up by
        ' agendaSlidePositionNamespaceUrn again each time a topic's own row is drawn.
        Dim CustomXmlPart As Office.CustomXMLPart
        Dim SlideShapeRange As PowerPoint.ShapeRange
        ' oldLevel starts at 1. Inside the topic loop it holds Tag field 6 of the item being
        ' checked, so it can be compared with field 6 of the current topic.
        Dim oldLevel As Integer
        ' iLevel is the number of slides made for one topic: its child node count, or 1 when it
        ' has no children.
        Dim iLevel As Integer
        ' Visual Basic names are not case-sensitive, so the TaskTreeNode of the first item loop is
        ' this same variable. The topic loop assigns it by index before reading it, so nothing
        ' from the first loop carries over.
        Dim tasktreenode As System.Windows.Forms.TreeNode
        Dim totalCount As Integer
        ' TaskTreeNode2 walks all top-level nodes once for each topic slide, to choose which rows
        ' appear on that slide and which row gets the marker style.
        Dim TaskTreeNode2 As System.Windows.Forms.TreeNode
        ' nodeList holds the agendaSlide elements found under the root element of the
        ' slide-position part.
        Dim nodeList As Office.CustomXMLNodes
        ' newSlidePositionnr is the 1-based index a linked slide is moved to. It starts at the
        ' topic slide's index and rises by one before each move.
        Dim newSlidePositionnr As Integer
        Dim xmlDocumentSlidePosition As System.Xml.XmlDocument
        ' xmlNodeChildnodes is one agendaSlide element of the slide-position part.
        ' xmlNodeChildnodes2 walks its children, and each child holds one slide ID as text.
        Dim xmlNodeChildnodes As Office.CustomXMLNode
        Dim xmlNodeChildnodes2 As Office.CustomXMLNode
        Try
            ' FindBySlideID throws when no slide has this ID. The Catch then logs the error and
            ' the dialog closes, with the template not yet opened and nothing inserted.
            Dim oslidetobedeleted = Globals.ThisAddIn.Application.ActivePresentation.Slides.FindBySlideID(iSlideId)
            ' mSlidePosition is the insert anchor: new slides always go after this index, and it
            ' moves forward with every slide added or moved. The template is opened read-only and
            ' without a window; its slides are copied by InsertFromFile through its FullName and
            ' its shapes through the clipboard.
            mSlidePosition = oslidetobedeleted.SlideIndex
            'open agenda template
            agendaTemplate = Globals.ThisAddIn.Application.Presentations.Open(Globals.ThisAddIn.myHelpers.getApplicationPath & My.Resources.agendaLibraryPath & "\" & My.Resources.agendaTemplateName, _
                                                                MsoTriState.msoTrue, MsoTriState.msoFalse, MsoTriState.msoFalse)

            'calculating agenda slide
            calculateAgendaSlide()

            'reset shapes
            shpItemMarker = Nothing
            shpItem = Nothing
            shpResponsibleMarker = Nothing
            shpResponsible = Nothing
            shpTimeMarker = Nothing
            shpTime = Nothing
            shpLocationMarker = Nothing
            shpLocation = Nothing
            ' Both of these are read from the slide at outlineTempSlideNumber. That is the same
            ' template slide that InsertFromFile copies for every overview slide and every topic
            ' slide.
            shapeToCol = Nothing
            shapeFrCol = Nothing

            'determine shape placeholders for slidesnumbers
            shapeToCol = getShapeByNameTag(agendaTemplate.Slides(My.Settings.outlineTempSlideNumber), My.Settings.outlineSlideNumberPlaceholderNameTagValue)
            shapeFrCol = getShapeByNameTag(agendaTemplate.Slides(My.Settings.outlineTempSlideNumber), My.Settings.outlineTitleNameTagValue)

            ' Overview shapes fill the rows of the overview slides. Column shapes supply the Left
            ' positions there and fill the other rows on topic slides. Marker shapes fill the
            ' current topic's row.
            shpTimeOverview = Nothing
            ' The overview shapes are reset apart from the column and marker shapes. The blocks
            ' below fill them from a slide that can differ from the one the column shapes come
            ' from.
            shpItemOverview = Nothing
            shpresponsibleOverview = Nothing
            shpLocationOverview = Nothing

            ' Exactly one of the eight blocks below runs, because each one tests all three check
            ' boxes. Each block takes its shapes from the template slide laid out for that
            ' combination. Shapes for hidden columns stay Nothing from the reset above, and the
            ' later IsNot Nothing tests depend on that.
            If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Then
                ' With all three options on, every column shape, marker shape and overview shape
                ' comes from the four-column template slide. This is the only block that sets all
                ' four column shapes, so only this combination tests four names in its height
                ' passes.
                shpTime = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemTimeNameTagValue)
                shpItem = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemNameTagValue)
                shpResponsible = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemResponsibleNameTagValue)
                shpLocation = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemLocationNameTagValue)
                shpTimeMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemTimeMarkerNameTagValue)
                shpItemMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
                shpResponsibleMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemResponsibleMarkerNameTagValue)
                shpLocationMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemLocationMarkerNameTagValue)

                ' In this block the overview shapes come from the same template slide as the
                ' column shapes.
                shpTimeOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemTimeNameTagValue)
                shpItemOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
                shpresponsibleOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemResponsibleNameTagValue)
                shpLocationOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemLocationNameTagValue)
            End If

            ' This block covers time and person without location. The three location shapes stay
            ' Nothing, so no location cell is pasted, and this combination's height passes do not
            ' test a location name.
            If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Then
                shpTime = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaItemTimeNameTagValue)
                shpItem = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaItemNameTagValue)
                shpResponsible = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaItemResponsibleNameTagValue)
                shpTimeMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaItemTimeMarkerNameTagValue)
                shpItemMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
                shpResponsibleMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaItemResponsibleMarkerNameTagValue)

                ' Here too the overview shapes come from this combination's own slide,
                ' agendaClockThemaResponsibleSlideNumber, and not from the four-column slide.
                shpTimeOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaOverviewItemTimeNameTagValue)
                shpItemOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
                shpresponsibleOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaOverviewItemResponsibleNameTagValue)
            End If

            ' This block covers time and location without person. shpResponsible,
            ' shpResponsibleMarker and shpresponsibleOverview all stay Nothing, so no person cell
            ' is drawn on any slide.
            If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Then
                shpTime = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaItemTimeNameTagValue)
                shpItem = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaItemNameTagValue)
                shpLocation = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaItemLocationNameTagValue)
                shpTimeMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaItemTimeMarkerNameTagValue)
                shpItemMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
                shpLocationMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaItemLocationMarkerNameTagValue)

                ' The overview shapes for this combination also come from its own slide.
                shpTimeOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaOverviewItemTimeNameTagValue)
                shpItemOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
                shpLocationOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaOverviewItemLocationNameTagValue)
            End If

            ' This block covers person and location without time. The time shapes stay Nothing, so
            ' no time cell is drawn, and timeOverflow is never called in this combination, because
            ' every call sits inside a time-shape IsNot Nothing test.
            If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Then

                shpItem = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaItemNameTagValue)
                shpResponsible = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaItemResponsibleNameTagValue)
                shpLocation = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaItemLocationNameTagValue)
                shpItemMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
                shpResponsibleMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaItemResponsibleMarkerNameTagValue)
                shpLocationMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaItemLocationMarkerNameTagValue)

                ' The overview shapes for this combination come from its own slide.
                shpItemOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
                shpresponsibleOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemResponsibleNameTagValue)
                shpLocationOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemLocationNameTagValue)
            End If

            ' This block covers person only. The time and location shapes stay Nothing, so rows
            ' have two cells: topic and person.
            If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Then

                shpItem = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaResponsibleSlideNumber), My.Settings.agendaItemNameTagValue)
                shpResponsible = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaResponsibleSlideNumber), My.Settings.agendaItemResponsibleNameTagValue)
                shpItemMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaResponsibleSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
                shpResponsibleMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaResponsibleSlideNumber), My.Settings.agendaItemResponsibleMarkerNameTagValue)

                ' For this and the remaining combinations, the overview shapes come from the
                ' four-column template slide, while the column and marker shapes come from this
                ' combination's own slide.
                shpItemOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
                shpresponsibleOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemResponsibleNameTagValue)
            End If

            ' This block covers location only. The time and person shapes stay Nothing, so rows
            ' have two cells: topic and location.
            If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Then

                shpItem = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaLocationSlideNumber), My.Settings.agendaItemNameTagValue)
                shpLocation = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaLocationSlideNumber), My.Settings.agendaItemLocationNameTagValue)
                shpItemMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaLocationSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
                shpLocationMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaLocationSlideNumber), My.Settings.agendaItemLocationMarkerNameTagValue)

                ' The overview cells are placed at shpItem.Left and shpLocation.Left from this
                ' combination's own slide. That means cells copied from the four-column slide
                ' still line up with this slide's columns.
                shpItemOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
                shpLocationOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemLocationNameTagValue)
            End If

            ' This block covers time only. The person and location shapes stay Nothing, so rows
            ' have two cells: time and topic.
            If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then
                shpTime = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaSlideNumber), My.Settings.agendaItemTimeNameTagValue)
                shpItem = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaSlideNumber), My.Settings.agendaItemNameTagValue)
                shpTimeMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaSlideNumber), My.Settings.agendaItemTimeMarkerNameTagValue)
                shpItemMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaSlideNumber), My.Settings.agendaItemMarkerNameTagValue)

                ' As in the other combinations with hidden columns, the time and topic overview
                ' shapes come from the four-column slide.
                shpTimeOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemTimeNameTagValue)
                shpItemOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
            End If

            ' With no option on, only the topic column exists. shpItem, shpItemMarker and
            ' shpItemOverview are the only column, marker and overview shapes set.
            If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then

                shpItem = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaSlideNumber), My.Settings.agendaItemNameTagValue)
                shpItemMarker = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaThemaSlideNumber), My.Settings.agendaItemMarkerNameTagValue)

                shpItemOverview = getShapeByNameTag(agendaTemplate.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)

            End If

            ' The body shape's Top is where the first row of every generated slide starts;
            ' shapeTop goes back to it on each new slide.
            bodyShape = getShapeByNameTag(agendaTemplate.Slides(My.Settings.bodySlideNumber), My.Settings.bodyNameTagValue)
            ' shapeTop is set again from this same body shape once the first overview slide is
            ' inserted. The body shape is not changed in between, so both assignments give the
            ' same value.
            shapeTop = bodyShape.Top

            'generating agendaslides from contracttable
            iSlideItemCount = 1
            ' The counters start from zero for the first row. pptRange stays Nothing until the
            ' first Paste, and when TreeView2 has no nodes the item loop never runs.
            agendaRowHeight = 0
            tempFontSize = 0
            pptRange = Nothing
            iTimesFound = 0
            SingleHeigthRange = 0
            SlideItemCounter = 0
            ishapeCount = 0

            'linking qs agenda to xml
            oldLevel = 1
            xmlChildNodeItems = Nothing
            xmlChildNodeSetting2 = Nothing
            xmlNode = Nothing
            xmlElementAgenda = Nothing
            ' Every element below is created with the "qs" prefix and agendaNamespaceUrn, so the
            ' written XML uses that one namespace throughout.
            xmlNamespaceMgr = New System.Xml.XmlNamespaceManager(xmlDummy.NameTable)
            ' The qs prefix is mapped to agendaNamespaceUrn here. The elements below are created
            ' with the prefix and the URI given directly, so their namespace does not depend on
            ' this mapping.
            xmlNamespaceMgr.AddNamespace("qs", My.Settings.agendaNamespaceUrn)

            ' xmlDummy must hold no root element on entry. An XmlDocument accepts only one
            ' document element, so appending a second throws, and the Catch ends the run before
            ' any slide is inserted.
            xmlChildNodeSlides = xmlDummy.CreateElement("qs:agenda", My.Settings.agendaNamespaceUrn)
            xmlDummy.AppendChild(xmlChildNodeSlides)

            ' qs:settings records the dialog's options, one child element per option, in the order
            ' they are written below.
            xmlChildNodeSettings = xmlDummy.CreateElement("qs:settings", My.Settings.agendaNamespaceUrn)
            xmlChildNodeSlides.AppendChild(xmlChildNodeSettings)

            xmlChildNodeSetting = xmlDummy.CreateElement("qs:timeVisible", My.Settings.agendaNamespaceUrn)
            xmlChildNodeSettings.AppendChild(xmlChildNodeSetting)
            ' The Boolean is converted to its string form, so this setting and the other
            ' visibility settings are stored as "True" or "False".
            xmltext = xmlDummy.CreateTextNode(chkTime.Checked)
            xmlChildNodeSetting.AppendChild(xmltext)

            xmlChildNodeSetting = xmlDummy.CreateElement("qs:timeFormat", My.Settings.agendaNamespaceUrn)
            xmlChildNodeSettings.AppendChild(xmlChildNodeSetting)
            ' At most one of the three radio buttons writes a value. If none is checked,
            ' timeFormat stays empty.
            If rdo24h.Checked = True Then
                xmltext = xmlDummy.CreateTextNode("24h")
                xmlChildNodeSetting.AppendChild(xmltext)
            End If
            If rdo12h.Checked = True Then
                xmltext = xmlDummy.CreateTextNode("12h")
                xmlChildNodeSetting.AppendChild(xmltext)
            End If
            If rdoDuration.Checked = True Then
                xmltext = xmlDummy.CreateTextNode("duration")
                xmlChildNodeSetting.AppendChild(xmltext)
            End If

            ' The person column's visibility is stored from chkResponsible, so the element name
            ' and the check box name differ.
            xmlChildNodeSetting = xmlDummy.CreateElement("qs:personVisible", My.Settings.agendaNamespaceUrn)
            xmlChildNodeSettings.AppendChild(xmlChildNodeSetting)
            xmltext = xmlDummy.CreateTextNode(chkResponsible.Checked)
            xmlChildNodeSetting.AppendChild(xmltext)

            ' The location column's visibility comes from chkLocation, in the same "True" or
            ' "False" form as the other flags.
            xmlChildNodeSetting = xmlDummy.CreateElement("qs:locationVisible", My.Settings.agendaNamespaceUrn)
            xmlChildNodeSettings.AppendChild(xmlChildNodeSetting)
            xmltext = xmlDummy.CreateTextNode(chkLocation.Checked)
            xmlChildNodeSetting.AppendChild(xmltext)

            ' topicsVisible is taken from chkTopicsAgenda, the option that adds the topic slides
            ' further down.
            xmlChildNodeSetting = xmlDummy.CreateElement("qs:topicsVisible", My.Settings.agendaNamespaceUrn)
            xmlChildNodeSettings.AppendChild(xmlChildNodeSetting)
            xmltext = xmlDummy.CreateTextNode(chkTopicsAgenda.Checked)
            xmlChildNodeSetting.AppendChild(xmltext)

            xmlChildNodeSetting = xmlDummy.CreateElement("qs:startTime", My.Settings.agendaNamespaceUrn)
            xmlChildNodeSettings.AppendChild(xmlChildNodeSetting)
            ' Start, end and duration are stored exactly as typed, with no parsing; empty boxes
            ' give empty elements.
            xmltext = xmlDummy.CreateTextNode(txtStart.Text)
            xmlChildNodeSetting.AppendChild(xmltext)

            xmlChildNodeSetting = xmlDummy.CreateElement("qs:endTime", My.Settings.agendaNamespaceUrn)
            xmlChildNodeSettings.AppendChild(xmlChildNodeSetting)
            xmltext = xmlDummy.CreateTextNode(txtEnd.Text)
            xmlChildNodeSetting.AppendChild(xmltext)

            xmlChildNodeSetting = xmlDummy.CreateElement("qs:duration", My.Settings.agendaNamespaceUrn)
            xmlChildNodeSettings.AppendChild(xmlChildNodeSetting)
            xmltext = xmlDummy.CreateTextNode(txtDuration.Text)
            xmlChildNodeSetting.AppendChild(xmltext)


            ' A second qs:agenda element, nested under the root element of the same name, carries
            ' the agenda title as its text.
            xmlChildNodeItem = xmlDummy.CreateElement("qs:agenda", My.Settings.agendaNamespaceUrn)
            ' The title text is stored exactly as typed. The same text is written as the slide
            ' title on every generated slide that has a title placeholder.
            xmlChildNodeSlides.AppendChild(xmlChildNodeItem)
            xmltext = xmlDummy.CreateTextNode(txtTitleAgenda.Text)
            xmlChildNodeItem.AppendChild(xmltext)

            ' qs:slides collects one qs:slide per generated slide; both slide loops below append
            ' to it.
            xmlChildNodeSlide = xmlDummy.CreateElement("qs:slides", My.Settings.agendaNamespaceUrn)
            xmlChildNodeSlides.AppendChild(xmlChildNodeSlide)


            ' The old slide's SlideIndex is read again right before the first insert, so the
            ' anchor reflects its position at that moment.
            mSlidePosition = oslidetobedeleted.SlideIndex

            'copying first pobject from newly made presentation 
            Globals.ThisAddIn.Application.ActivePresentation.Slides.InsertFromFile(agendaTemplate.FullName, mSlidePosition, _
                                                                                   My.Settings.outlineTempSlideNumber, _
                                                                                   My.Settings.outlineTempSlideNumber)
            ' InsertFromFile puts the copied slide after the index it is given, so the first new
            ' slide sits at the old slide's index plus one. For example, an old agenda slide at 4
            ' gives a new slide at 5.
            mSlidePosition = mSlidePosition + 1

            ' tempSlide receives the rows until the slide number in the Tags rises.
            tempSlide = Globals.ThisAddIn.Application.ActivePresentation.Slides(mSlidePosition)
            ' The first overview slide starts its rows at the body shape's Top, like every slide
            ' inserted after it.
            shapeTop = bodyShape.Top

            ' The cell count starts at zero for the first overview slide. The height scans use it
            ' as their starting index.
            iTimesFound = 0
            ' Each top-level node's Tag splits on "&&&" into: 0 start time, 1 end time, 2 topic, 3
            ' person, 4 location, 5 the key matched against the agendaSlide entries further down,
            ' 6 the overview slide number. Child nodes are not read in this loop.
            For Each TaskTreeNode In TreeView2.Nodes
                ' For example, the Tag "09:00&&&09:30&&&Welcome&&&Host&&&Room A&&&7&&&1" splits
                ' into seven fields. Field 2 is "Welcome", field 5 is "7" and field 6 is "1".
                var = Split(TaskTreeNode.Tag, "&&&")
                ' Tag field 6 is the number of the overview slide the item belongs to, and items
                ' must arrive in ascending order of it. When the number rises, exactly one slide
                ' is added, so a jump from 1 to 3 still produces only a second slide. A lower
                ' number after a higher one stays on the current slide. CInt throws on a
                ' non-numeric field, and a Tag with fewer than seven "&&&"-separated fields fails
                ' on the index; both cases end in the Catch.
                If CInt(var(6)) > iSlideItemCount Then

                    ' For example, items whose field 6 values are 1, 1, 2, 2, 2 put two rows on
                    ' the first overview slide and three on the second, and iSlideItemCount ends
                    ' at 2.
                    iSlideItemCount = iSlideItemCount + 1
                    ' The new slide goes right after the previous overview slide, and tempSlide
                    ' switches to it so the following rows are pasted there.
                    Globals.ThisAddIn.Application.ActivePresentation.Slides.InsertFromFile(agendaTemplate.FullName, mSlidePosition, _
                                                                                           My.Settings.outlineTempSlideNumber, _
                                                                                           My.Settings.outlineTempSlideNumber)
                    ' The anchor moves to the new overview slide, so the next overview slide and
                    ' then the topic slides are inserted after it in order.
                    mSlidePosition = mSlidePosition + 1
                    tempSlide = Globals.ThisAddIn.Application.ActivePresentation.Slides(mSlidePosition)
                    ' Rows on the new slide start again at the body shape's Top.
                    shapeTop = bodyShape.Top
                    ' The per-slide counter starts over, so the row scans below count only cells
                    ' pasted on this slide.
                    iTimesFound = 0


                End If


                ' The title is set only when the copied slide has a title placeholder; otherwise
                ' it is skipped without error.
                If tempSlide.Shapes.HasTitle = MsoTriState.msoTrue Then
                    ' The title is written once per row, not once per slide. The repeated writes
                    ' set the same text.
                    tempSlide.Shapes.Title.TextFrame.TextRange.Text = txtTitleAgenda.Text
                End If


                ' And binds tighter than Or in Visual Basic, so each line of this condition is one
                ' complete check box combination. Together, the four lines cover every combination
                ' that shows the person column.
                If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Or _
                    chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Or _
                    chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Or _
                    chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Then

                    ' The Left position comes from the plain column shape, so shpTime must be set
                    ' whenever shpTimeOverview is; the same holds for the other columns.
                    If shpTimeOverview IsNot Nothing Then
                        ' Each cell is a clipboard copy of a template shape pasted onto the slide.
                        ' DoEvents runs pending window messages between the copy and the paste,
                        ' and again before the pasted range is used. The cell takes its Left from
                        ' the column shape and its Top from the running shapeTop.
                        shpTimeOverview.Copy()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange = tempSlide.Shapes.Paste()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange.Left = shpTime.Left
                        pptRange.Top = shapeTop

                        ' The Tag is split again from the same node, so var holds the same seven
                        ' fields as at the top of the loop.
                        var = Split(TaskTreeNode.Tag, "&&&")
                        ' The cell text is built from tempTimeStart and tempTimeEnd, read right
                        ' after this call, so timeOverflow must run before the text is set. The
                        ' two values are joined by a hyphen.
                        timeOverflow(var(0).Trim(), var(1).Trim())
                        ' For example, if timeOverflow leaves tempTimeStart as "09:00" and
                        ' tempTimeEnd as "09:30", the cell reads "09:00-09:30".
                        pptRange.TextFrame.TextRange.Text = tempTimeStart & "-" & _
                                                            tempTimeEnd
                        ' Each visible column adds one per row. With four columns and three rows
                        ' on a slide, iTimesFound ends at 12.
                        iTimesFound = iTimesFound + 1
                    End If


                    If shpItemOverview IsNot Nothing Then
                        shpItemOverview.Copy()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange = tempSlide.Shapes.Paste()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange.Left = shpItem.Left
                        pptRange.Top = shapeTop

                        var = Split(TaskTreeNode.Tag, "&&&")
                        ' The topic text is written as stored, without Trim. The person and
                        ' location cells below are trimmed.
                        pptRange.TextFrame.TextRange.Text = var(2)
                        iTimesFound = iTimesFound + 1
                    End If

                    If shpresponsibleOverview IsNot Nothing Then
                        shpresponsibleOverview.Copy()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange = tempSlide.Shapes.Paste()
                        System.Windows.Forms.Application.DoEvents()
                        ' The person cell takes its Left from the plain person column shape, which
                        ' is set in every combination handled by this block.
                        pptRange.Left = shpResponsible.Left
                        pptRange.Top = shapeTop

                        var = Split(TaskTreeNode.Tag, "&&&")
                        ' Field 3 holds the person, trimmed before it is shown.
                        pptRange.TextFrame.TextRange.Text = var(3).Trim()
                        iTimesFound = iTimesFound + 1
                    End If

                    If shpLocationOverview IsNot Nothing Then
                        shpLocationOverview.Copy()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange = tempSlide.Shapes.Paste()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange.Left = shpLocation.Left
                        pptRange.Top = shapeTop

                        var = Split(TaskTreeNode.Tag, "&&&")
                        ' Field 4 holds the location, trimmed before it is shown.
                        pptRange.TextFrame.TextRange.Text = var(4).Trim()
                        iTimesFound = iTimesFound + 1
                    End If

                End If

                ' These are the combinations that show location but hide person.
                If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Or _
                  chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Then

                    ' This block repeats the steps of the four-combination block above, without
                    ' the person cell, for the two combinations that show location but hide
                    ' person.
                    If shpTimeOverview IsNot Nothing Then
                        shpTimeOverview.Copy()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange = tempSlide.Shapes.Paste()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange.Left = shpTime.Left
                        pptRange.Top = shapeTop

                        var = Split(TaskTreeNode.Tag, "&&&")
                        ' timeOverflow runs here too before the cell text is read from
                        ' tempTimeStart and tempTimeEnd.
                        timeOverflow(var(0).Trim(), var(1).Trim())
                        pptRange.TextFrame.TextRange.Text = tempTimeStart & "-" & _
                                                            tempTimeEnd
                        iTimesFound = iTimesFound + 1
                    End If

                    If shpItemOverview IsNot Nothing Then
                        shpItemOverview.Copy()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange = tempSlide.Shapes.Paste()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange.Left = shpItem.Left
                        pptRange.Top = shapeTop

                        var = Split(TaskTreeNode.Tag, "&&&")
                        ' As in the block above, the topic text is not trimmed on overview slides.
                        pptRange.TextFrame.TextRange.Text = var(2)
                        iTimesFound = iTimesFound + 1
                    End If

                    If shpLocationOverview IsNot Nothing Then
                        shpLocationOverview.Copy()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange = tempSlide.Shapes.Paste()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange.Left = shpLocation.Left
                        pptRange.Top = shapeTop

                        var = Split(TaskTreeNode.Tag, "&&&")
                        pptRange.TextFrame.TextRange.Text = var(4).Trim()
                        iTimesFound = iTimesFound + 1
                    End If

                End If

                ' With time only, each row gets two cells, time and topic, so iTimesFound rises by
                ' two per row.
                If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then

                    If shpTimeOverview IsNot Nothing Then
                        shpTimeOverview.Copy()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange = tempSlide.Shapes.Paste()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange.Left = shpTime.Left
                        pptRange.Top = shapeTop

                        var = Split(TaskTreeNode.Tag, "&&&")
                        ' As elsewhere, the time text is built from the values timeOverflow leaves
                        ' behind.
                        timeOverflow(var(0).Trim(), var(1).Trim())
                        pptRange.TextFrame.TextRange.Text = tempTimeStart & "-" & _
                                                            tempTimeEnd
                        iTimesFound = iTimesFound + 1
                    End If

                    If shpItemOverview IsNot Nothing Then
                        shpItemOverview.Copy()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange = tempSlide.Shapes.Paste()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange.Left = shpItem.Left
                        pptRange.Top = shapeTop

                        var = Split(TaskTreeNode.Tag, "&&&")
                        pptRange.TextFrame.TextRange.Text = var(2)
                        iTimesFound = iTimesFound + 1
                    End If
                End If

                ' With no optional column, each row has only its topic cell, so iTimesFound rises
                ' by one per row.
                If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then

                    If shpItemOverview IsNot Nothing Then
                        shpItemOverview.Copy()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange = tempSlide.Shapes.Paste()
                        System.Windows.Forms.Application.DoEvents()
                        pptRange.Left = shpItem.Left
                        pptRange.Top = shapeTop

                        var = Split(TaskTreeNode.Tag, "&&&")
                        pptRange.TextFrame.TextRange.Text = var(2)
                        iTimesFound = iTimesFound + 1
                    End If
                End If

                'updating measurements
                If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Then
                    ' Row heights are evened out in two passes. The first pass finds the tallest
                    ' shape whose name matches one of the column shapes; the second sets all of
                    ' them to that height. agendaRowHeight is an Integer, so the height is rounded
                    ' to whole points: 23.7 becomes 24, 23.5 becomes 24, and 24.5 also becomes 24,
                    ' since ties round to even. The scan runs from an index derived from
                    ' iTimesFound, the count of cells pasted on this slide so far, up to the last
                    ' shape. The offset from that count differs per combination.
                    For SlideItemCounter = iTimesFound - 1 To tempSlide.Shapes.Count
                        ' With four columns, iTimesFound is 4 after the first row, so both passes
                        ' run from shape 3 to the last shape. After the second row they start at
                        ' 7. Every column shape is set in this combination, and Or evaluates every
                        ' operand, so each Name read has a shape to read from.
                        If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then

                            ' For example, with matching cells of 22.5, 40.2 and 18 points, 22.5
                            ' is stored as 22, then 40.2 as 40, and 18 stays below it, so
                            ' agendaRowHeight ends at 40.
                            If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                            End If
                        End If
                    Next


                    ' The second pass walks the same range with the same Name test and writes the
                    ' height it found to each match. In the example above, every matched cell ends
                    ' 40 points high.
                    For SlideItemCounter = iTimesFound - 1 To tempSlide.Shapes.Count
                        If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then
                            ' Only cells whose height differs are written, so an even row is left
                            ' as it is.
                            If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                            End If
                        End If
                    Next

                End If
                ' With three columns, the scans start at iTimesFound itself. After the first row
                ' iTimesFound is 3, so they run from shape 3.
                If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Then
                    For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                        ' The test names only the three shapes set in this combination.
                        ' shpLocation is Nothing here and is never read.
                        If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Then

                            If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                            End If
                        End If
                    Next
                    For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                        If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Then
                            If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                            End If
                        End If
                    Next
                End If

                ' Time, topic and location: this is the same three-column pattern, with scans
                ' starting at iTimesFound.
                If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Then
                    For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                        If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then

                            If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                            End If
                        End If
                    Next
                    For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                        If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then
                            If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                            End If
                        End If
                    Next
                End If
                ' Topic, person and location: this is the same three-column pattern as the two
                ' blocks above.
                If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Then
                    For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                        If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then

                            If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                            End If
                        End If
                    Next
                    For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                        If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then
                            If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                            End If
                        End If
                    Next
                End If
                ' With two columns, the scans start one past iTimesFound. After the first row
                ' iTimesFound is 2, so they run from shape 3.
                If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Then
                    For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                        If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Then

                            If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                            End If
                        End If
                    Next
                    For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                        If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Then
                            If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                            End If
                        End If
                    Next
                End If
                ' Topic and location: this is the same two-column pattern, starting one past
                ' iTimesFound.
                If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Then
                    For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                        If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then

                            If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                            End If
                        End If
                    Next
                    For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                        If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then
                            If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                            End If
                        End If
                    Next
                End If
                ' Time and topic: this is the same two-column pattern, starting one past
                ' iTimesFound.
                If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then
                    For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                        If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Then

                            If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                            End If
                        End If
                    Next
                    For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                        If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Then
                            If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                            End If
                        End If
                    Next
                End If
                ' With only the topic column there is one cell per row, and the scans start two
                ' past iTimesFound. After the first row that is shape 3.
                If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then
                    For SlideItemCounter = iTimesFound + 2 To tempSlide.Shapes.Count
                        If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Then

                            If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                            End If
                        End If
                    Next
                    For SlideItemCounter = iTimesFound + 2 To tempSlide.Shapes.Count
                        If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Then
                            If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                            End If
                        End If
                    Next
                End If

                ' The next row starts below the last pasted cell, plus 5.385835 points. For
                ' example, a top of 120 with a 24-point cell gives 149.385835.
                shapeTop = shapeTop + CSng(pptRange.Height + 5.385835)
                ' This reset makes the next row's search for the tallest cell start from zero.
                agendaRowHeight = 0


                'adding to xml



                If iSlideId = tempSlide.SlideID Then
                    ' Every later item on the same slide is appended to the qs:items element
                    ' opened for that slide. This relies on the first item of the slide having
                    ' taken the other branch and set xmlChildNodeItems.
                    xmlChildNodeSetting = xmlDummy.CreateElement("qs:item", My.Settings.agendaNamespaceUrn)
                    xmlChildNodeItems.AppendChild(xmlChildNodeSetting)

                    ' The fields for the XML come from the same Tag as the cells just drawn.
                    var = Split(TaskTreeNode.Tag, "&&&")

                    ' All five fields are written to the XML, trimmed, whatever columns are
                    ' visible. Hidden time, person or location values are therefore still kept in
                    ' the document.
                    xmlChildNodeSetting2 = xmlDummy.CreateElement("qs:startTime", My.Settings.agendaNamespaceUrn)
                    xmlChildNodeSetting.AppendChild(xmlChildNodeSetting2)
                    xmltext = xmlDummy.CreateTextNode(var(0).Trim())
                    xmlChildNodeSetting2.AppendChild(xmltext)

                    xmlChildNodeSetting2 = xmlDummy.CreateElement("qs:endTime", My.Settings.agendaNamespaceUrn)
                    xmlChildNodeSetting.AppendChild(xmlChildNodeSetting2)
                    xmltext = xmlDummy.CreateTextNode(var(1).Trim())
                    xmlChildNodeSetting2.AppendChild(xmltext)

                    ' The topic text, Tag field 2, is stored under the element name qs:thema.
                    xmlChildNodeSetting2 = xmlDummy.CreateElement("qs:thema", My.Settings.agendaNamespaceUrn)
                    xmlChildNodeSetting.AppendChild(xmlChildNodeSetting2)
                    xmltext = xmlDummy.CreateTextNode(var(2).Trim())
                    xmlChildNodeSetting2.AppendChild(xmltext)

                    xmlChildNodeSetting2 = xmlDummy.CreateElement("qs:person", My.Settings.agendaNamespaceUrn)
                    xmlChildNodeSetting.AppendChild(xmlChildNodeSetting2)
                    xmltext = xmlDummy.CreateTextNode(var(3).Trim())
                    xmlChildNodeSetting2.AppendChild(xmltext)

                    xmlChildNodeSetting2 = xmlDummy.CreateElement("qs:location", My.Settings.agendaNamespaceUrn)
                    xmlChildNodeSetting.AppendChild(xmlChildNodeSetting2)
                    xmltext = xmlDummy.CreateTextNode(var(4).Trim())
                    xmlChildNodeSetting2.AppendChild(xmltext)
                Else
                    ' This is where the first item of each slide lands. From here on, iSlideId is
                    ' reused to hold the ID of the slide whose qs:slide element is currently open.
                    ' On the first pass it still holds the ID of the slide being replaced. Slide
                    ' IDs are unique within a presentation, so the first item always comes here
                    ' and sets xmlChildNodeItems before the other branch can use it.
                    iSlideId = tempSlide.SlideID
                    ' A new qs:slide element opens under qs:slides for each overview slide when
                    ' its first item arrives.
                    xmlNode = xmlDummy.CreateElement("qs:slide", My.Settings.agendaNamespaceUrn)
                    xmlChildNodeSlide.AppendChild(xmlNode)
                    xmlAttribute = xmlDummy.CreateAttribute("slideId")
                    xmlNode.Attributes.Append(xmlAttribute)
                    ' The Integer SlideID is converted to text on assignment, so an ID of 261 is
                    ' stored as "261".
                    xmlAttribute.Value = tempSlide.SlideID

                    ' This qs:items element takes the first item now and, through
                    ' xmlChildNodeItems, every later item of the same slide.
                    xmlChildNodeItems = xmlDummy.CreateElement("qs:items", My.Settings.agendaNamespaceUrn)
                    xmlNode.AppendChild(xmlChildNodeItems)

                    xmlChildNodeSetting = xmlDummy.CreateElement("qs:item", My.Settings.agendaNamespaceUrn)
                    xmlChildNodeItems.AppendChild(xmlChildNodeSetting)

                    var = Split(TaskTreeNode.Tag, "&&&")

                    ' This branch writes the item elements in the same order and form as the
                    ' branch above. A change to the item layout has to be made in both places to
                    ' keep all items alike.
                    xmlChildNodeSetting2 = xmlDummy.CreateElement("qs:startTime", My.Settings.agendaNamespaceUrn)
                    xmlChildNodeSetting.AppendChild(xmlChildNodeSetting2)
                    xmltext = xmlDummy.CreateTextNode(var(0).Trim())
                    xmlChildNodeSetting2.AppendChild(xmltext)

                    xmlChildNodeSetting2 = xmlDummy.CreateElement("qs:endTime", My.Settings.agendaNamespaceUrn)
                    xmlChildNodeSetting.AppendChild(xmlChildNodeSetting2)
                    xmltext = xmlDummy.CreateTextNode(var(1).Trim())
                    xmlChildNodeSetting2.AppendChild(xmltext)

                    xmlChildNodeSetting2 = xmlDummy.CreateElement("qs:thema", My.Settings.agendaNamespaceUrn)
                    xmlChildNodeSetting.AppendChild(xmlChildNodeSetting2)
                    xmltext = xmlDummy.CreateTextNode(var(2).Trim())
                    xmlChildNodeSetting2.AppendChild(xmltext)

                    xmlChildNodeSetting2 = xmlDummy.CreateElement("qs:person", My.Settings.agendaNamespaceUrn)
                    xmlChildNodeSetting.AppendChild(xmlChildNodeSetting2)
                    xmltext = xmlDummy.CreateTextNode(var(3).Trim())
                    xmlChildNodeSetting2.AppendChild(xmltext)

                    xmlChildNodeSetting2 = xmlDummy.CreateElement("qs:location", My.Settings.agendaNamespaceUrn)
                    xmlChildNodeSetting.AppendChild(xmlChildNodeSetting2)
                    xmltext = xmlDummy.CreateTextNode(var(4).Trim())
                    xmlChildNodeSetting2.AppendChild(xmltext)
                End If
            Next

            ' When checked, one or more slides per topic follow the overview slides. Each lists
            ' the items sharing that topic's slide number, draws the topic's own row in the marker
            ' style, and is followed by the slides linked to that topic.
            If chkTopicsAgenda.Checked Then

                NewGroupedShapeCreated = False


                SlideShapeRange = Nothing
                ' i walks the top-level topics in tree order, and each topic's slides are inserted
                ' in that order.
                For i = 0 To TreeView2.Nodes.Count - 1

                    ' tasktreenode is the topic now getting its own slides. Its Tag field 6 picks
                    ' the rows shown, and its field 5 picks the linked slides moved behind it.
                    tasktreenode = TreeView2.Nodes.Item(i)

                    ' A topic with child nodes gets one slide per child; a topic without children
                    ' still gets one slide. For example, 3 children give 3 slides and 0 children
                    ' give 1.
                    iLevel = tasktreenode.Nodes.Count
                    ' A topic without children still gets one slide. Every pass of j draws the
                    ' same rows and runs the same linked-slide moves, starting from the newly
                    ' inserted slide's index.
                    If iLevel = 0 Then
                        iLevel = 1
                    End If

                    ' Go through all it's subnodes
                    For j = 0 To iLevel - 1

                        ' The slide is inserted after mSlidePosition, which points at the last
                        ' overview slide or at the last slide moved for the previous topic.
                        Globals.ThisAddIn.Application.ActivePresentation.Slides.InsertFromFile(agendaTemplate.FullName, mSlidePosition, _
                                                                                               My.Settings.outlineTempSlideNumber, _
                                                                                               My.Settings.outlineTempSlideNumber)
                        'nieuwe HEader
                        mSlidePosition = mSlidePosition + 1
                        ' tempSlide switches to the new topic slide, so the rows that follow are
                        ' pasted there.
                        tempSlide = Globals.ThisAddIn.Application.ActivePresentation.Slides(mSlidePosition)

                        ' Topic slides get the same agenda title as the overview slides when the
                        ' copied slide has a title placeholder.
                        If tempSlide.Shapes.HasTitle = MsoTriState.msoTrue Then
                            tempSlide.Shapes.Title.TextFrame.TextRange.Text = txtTitleAgenda.Text
                        End If
                        'op 0 height zetten van inhoud
                        shapeTop = bodyShape.Top

                        ' The cell count restarts for each topic slide, so the height scans count
                        ' only cells on this slide.
                        iTimesFound = 0
                        ' Every top-level node is checked for every topic slide. Only nodes whose
                        ' field 6 equals the topic's field 6 are drawn.
                        For Each TaskTreeNode2 In TreeView2.Nodes
                            ' One qs:slide element is opened per topic slide, with no item
                            ' elements under it. Its attribute is spelled "SlideId", while the
                            ' overview slides use "slideId". XML names are case-sensitive, so any
                            ' reader of this document has to look for both spellings.
                            If Not iSlideId = tempSlide.SlideID Then
                                ' Only the first node checked for each topic slide passes the
                                ' test, because iSlideId takes the slide's ID right away. After
                                ' the overview loop, iSlideId holds an overview slide's ID, so the
                                ' first topic slide always opens a new element.
                                iSlideId = tempSlide.SlideID
                                xmlNode = xmlDummy.CreateElement("qs:slide", My.Settings.agendaNamespaceUrn)
                                xmlChildNodeSlide.AppendChild(xmlNode)
                                xmlAttribute = xmlDummy.CreateAttribute("SlideId")
                                xmlNode.Attributes.Append(xmlAttribute)
                                ' The Integer ID is converted to text when it is assigned to the
                                ' attribute value.
                                xmlAttribute.Value = iSlideId
                            End If

                            var = Split(TaskTreeNode2.Tag, "&&&")
                            ' oldLevel is an Integer, so field 6 is converted on assignment, and a
                            ' non-numeric value throws.
                            oldLevel = var(6)


                            ' var now holds the current topic's fields for the comparison. For
                            ' example, a topic with field 6 "2" lists every item whose field 6 is
                            ' 2, the topic itself included.
                            var = Split(tasktreenode.Tag, "&&&")
                            ' Only items with the same overview slide number as the current topic
                            ' are listed on its slide. oldLevel here holds Tag field 6 of the item
                            ' being checked.
                            If oldLevel = CInt(var(6)) Then
                                ' TreeView2.Nodes holds the top-level nodes, so Index equals i
                                ' only for the current topic. That row gets the marker shapes;
                                ' every other row on the slide gets the plain column shapes.
                                If TaskTreeNode2.Index = i Then
                                    ' var holds the current topic's fields again. Field 5 is
                                    ' matched against the agendaSlide entries, and fields 0 to 4
                                    ' fill the marker cells.
                                    var = Split(TaskTreeNode2.Tag, "&&&")

                                    xmlDocumentSlidePosition = New System.Xml.XmlDocument
                                    ' Linked slides are moved one by one to just behind the topic
                                    ' slide. With the topic slide at 5 and two linked slide IDs,
                                    ' they go to 6 and 7 and mSlidePosition becomes 7. The next
                                    ' topic slide is then inserted after them.
                                    newSlidePositionnr = tempSlide.SlideIndex

                                    ' This mapping is on the local XmlNamespaceManager. The
                                    ' lookups below go through the Custom XML part's own
                                    ' NamespaceManager instead.
                                    xmlNamespaceMgr.AddNamespace("qs", My.Settings.agendaSlidePositionNamespaceUrn)
                                    ' The slide-position data is read from the presentation
                                    ' captured at the start, not from the template.
                                    CustomXmlPart = qsPresentation.CustomXMLParts(My.Settings.agendaSlidePositionNamespaceUrn)
                                    ' The qs prefix has to be registered on the part's manager
                                    ' before SelectNodes can resolve it in the XPath.
                                    CustomXmlPart.NamespaceManager.AddNamespace("qs", My.Settings.agendaSlidePositionNamespaceUrn)
                                    nodeList = CustomXmlPart.SelectNodes("*/qs:agendaSlide")

                                    For Each xmlNodeChildnodes In nodeList
                                        ' Office CustomXMLNode attributes are counted from 1, so
                                        ' Attributes(1) is the first attribute of the agendaSlide
                                        ' node. Its text is compared with Tag field 5 of the
                                        ' current topic. Both sides go through CInt, so a
                                        ' non-numeric value on either side throws.
                                        If CInt(xmlNodeChildnodes.Attributes(1).Text) = CInt(var(5)) Then
                                            ' Each child of a matching entry is moved in document
                                            ' order, so the linked slides keep that order behind
                                            ' the topic slide.
                                            For Each xmlNodeChildnodes2 In xmlNodeChildnodes.ChildNodes

                                                ' Each child of a matching agendaSlide holds a slide
                                                ' ID as its text. The lookup fails for an ID that is
                                                ' no longer in the active presentation.
                                                Dim oSlide = Globals.ThisAddIn.Application.ActivePresentation.Slides.FindBySlideID(xmlNodeChildnodes2.Text)
                                                'move it

                                                newSlidePositionnr = newSlidePositionnr + 1
                                                ' MoveTo takes a 1-based position in the active
                                                ' presentation.
                                                oSlide.MoveTo(newSlidePositionnr)
                                                ' Keeping mSlidePosition on the last moved slide is
                                                ' what makes the next InsertFromFile land after this
                                                ' topic's linked slides.
                                                mSlidePosition = newSlidePositionnr
                                            Next

                                        End If
                                    Next

                                    ' The marker cells are pasted after the linked slides have
                                    ' been moved. tempSlide still refers to the topic slide, so
                                    ' the cells land on it whatever its new neighbours are.
                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Or _
                                         chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Or _
                                         chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Or _
                                         chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Then

                                        If shpTimeMarker IsNot Nothing Then

                                            shpTimeMarker.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            ' Unlike the plain rows, the marker time cell keeps
                                            ' its own template Left instead of taking a column
                                            ' shape's Left.
                                            pptRange.Left = shpTimeMarker.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            ' timeOverflow must run before the text is set,
                                            ' because the cell reads tempTimeStart and
                                            ' tempTimeEnd.
                                            timeOverflow(var(0).Trim(), var(1).Trim())
                                            pptRange.TextFrame.TextRange.Text = tempTimeStart & "-" & _
                                                                                tempTimeEnd

                                            ' Marker cells count toward iTimesFound like plain
                                            ' cells, so the height scans on a topic slide cover
                                            ' both kinds.
                                            iTimesFound = iTimesFound + 1

                                        End If

                                        ' The current topic's own row is drawn with the marker
                                        ' shapes, at the marker shapes' own Left positions.
                                        If shpItemMarker IsNot Nothing Then
                                            shpItemMarker.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            ' The topic's name is shown in the marker topic cell,
                                            ' trimmed.
                                            pptRange.Left = shpItemMarker.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            pptRange.TextFrame.TextRange.Text = var(2).Trim()

                                            iTimesFound = iTimesFound + 1

                                        End If

                                        If shpResponsibleMarker IsNot Nothing Then
                                            shpResponsibleMarker.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            ' The person marker cell is placed at its own Left,
                                            ' like the other marker cells.
                                            pptRange.Left = shpResponsibleMarker.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            pptRange.TextFrame.TextRange.Text = var(3).Trim()
                                            iTimesFound = iTimesFound + 1
                                        End If

                                        If shpLocationMarker IsNot Nothing Then
                                            shpLocationMarker.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            ' Field 4 fills the location marker cell, trimmed.
                                            pptRange.Left = shpLocationMarker.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            pptRange.TextFrame.TextRange.Text = var(4).Trim()
                                            iTimesFound = iTimesFound + 1
                                        End If
                                    End If

                                    ' These marker blocks cover the combinations that show
                                    ' location but hide person.
                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Or _
                                      chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Then

                                        If shpTimeMarker IsNot Nothing Then
                                            shpTimeMarker.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpTimeMarker.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            ' The time text again comes from the values
                                            ' timeOverflow sets.
                                            timeOverflow(var(0).Trim(), var(1).Trim())
                                            pptRange.TextFrame.TextRange.Text = tempTimeStart & "-" & _
                                                                                tempTimeEnd
                                            iTimesFound = iTimesFound + 1
                                        End If

                                        If shpItemMarker IsNot Nothing Then
                                            shpItemMarker.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpItemMarker.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            pptRange.TextFrame.TextRange.Text = var(2).Trim()
                                            iTimesFound = iTimesFound + 1
                                        End If

                                        If shpLocationMarker IsNot Nothing Then
                                            shpLocationMarker.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpLocationMarker.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            pptRange.TextFrame.TextRange.Text = var(4).Trim()
                                            iTimesFound = iTimesFound + 1
                                        End If


                                    End If

                                    ' With time only, the topic's own row gets two marker cells,
                                    ' time and topic.
                                    If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then

                                        If shpTimeMarker IsNot Nothing Then
                                            shpTimeMarker.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpTimeMarker.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            timeOverflow(var(0).Trim(), var(1).Trim())
                                            pptRange.TextFrame.TextRange.Text = tempTimeStart & "-" & _
                                                                                tempTimeEnd
                                            iTimesFound = iTimesFound + 1
                                        End If

                                        If shpItemMarker IsNot Nothing Then
                                            shpItemMarker.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpItemMarker.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            pptRange.TextFrame.TextRange.Text = var(2).Trim()
                                            iTimesFound = iTimesFound + 1
                                        End If
                                    End If

                                    ' With no optional column, only the topic marker cell is
                                    ' pasted for the topic's row.
                                    If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then

                                        If shpItemMarker IsNot Nothing Then
                                            shpItemMarker.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpItemMarker.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            pptRange.TextFrame.TextRange.Text = var(2).Trim()
                                            iTimesFound = iTimesFound + 1
                                        End If
                                    End If

                                    ' These are the same two passes as on the overview slides, but
                                    ' matched against the marker shape names.
                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Then
                                        ' With four marker columns, the scans start one below
                                        ' iTimesFound, as on the overview slides. If the topic's
                                        ' row is the first on the slide, iTimesFound is 4 and the
                                        ' scans run from shape 3.
                                        For SlideItemCounter = iTimesFound - 1 To tempSlide.Shapes.Count
                                            ' All four marker shapes are set in this combination,
                                            ' so every Name read here has a shape.
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTimeMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsibleMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocationMarker.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next


                                        For SlideItemCounter = iTimesFound - 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTimeMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsibleMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocationMarker.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next

                                    End If
                                    ' With three columns, the marker scans start at iTimesFound,
                                    ' matching the offset on the overview slides.
                                    If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Then
                                        For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTimeMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsibleMarker.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next
                                        For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTimeMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsibleMarker.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next
                                    End If

                                    ' Time, topic and location markers use the same three-column
                                    ' start.
                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Then
                                        For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTimeMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocationMarker.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next
                                        For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTimeMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocationMarker.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next
                                    End If

                                    ' Topic, person and location markers use the same three-column
                                    ' start.
                                    If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Then
                                        For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsibleMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocationMarker.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next
                                        For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsibleMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocationMarker.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next
                                    End If

                                    ' With two marker columns, the scans start one past
                                    ' iTimesFound.
                                    If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Then
                                        For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsibleMarker.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next
                                        For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsibleMarker.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next
                                    End If

                                    ' Topic and location markers use the same two-column start.
                                    If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Then
                                        For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocationMarker.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next
                                        For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocationMarker.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next
                                    End If

                                    ' Time and topic markers use the same two-column start.
                                    If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                        For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTimeMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next
                                        For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTimeMarker.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next
                                    End If

                                    ' A single marker column starts two past iTimesFound, as the
                                    ' topic-only overview scan does.
                                    If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                        For SlideItemCounter = iTimesFound + 2 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next
                                        For SlideItemCounter = iTimesFound + 2 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItemMarker.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next
                                    End If


                                    ' The marker row moves shapeTop on once, after all combination
                                    ' blocks.
                                    shapeTop = shapeTop + CSng(pptRange.Height + 5.385835)
                                    ' The reset keeps the next row's height search from starting
                                    ' at this row's height.
                                    agendaRowHeight = 0
                                Else

                                    'kopieren in kolom

                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Or _
                                        chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Or _
                                        chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Or _
                                        chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Then

                                        ' All other rows on a topic slide use the plain column
                                        ' shapes.
                                        If shpTime IsNot Nothing Then
                                            ' Plain rows on a topic slide paste the column shape
                                            ' itself and keep its own template Left.
                                            shpTime.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpTime.Left
                                            pptRange.Top = shapeTop


                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            ' The time text again comes from the values
                                            ' timeOverflow sets, so the call must come first.
                                            timeOverflow(var(0).Trim(), var(1).Trim())
                                            pptRange.TextFrame.TextRange.Text = tempTimeStart & "-" & _
                                                                                tempTimeEnd

                                            iTimesFound = iTimesFound + 1

                                        End If

                                        If shpItem IsNot Nothing Then
                                            shpItem.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpItem.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            ' Other rows on a topic slide show their topic
                                            ' trimmed.
                                            pptRange.TextFrame.TextRange.Text = var(2).Trim()

                                            iTimesFound = iTimesFound + 1

                                        End If

                                        If shpResponsible IsNot Nothing Then
                                            shpResponsible.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpResponsible.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            ' Field 3 fills the person cell of this row, trimmed.
                                            pptRange.TextFrame.TextRange.Text = var(3).Trim()
                                            iTimesFound = iTimesFound + 1
                                        End If

                                        If shpLocation IsNot Nothing Then
                                            shpLocation.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpLocation.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            ' Field 4 fills the location cell of this row,
                                            ' trimmed.
                                            pptRange.TextFrame.TextRange.Text = var(4).Trim()
                                            iTimesFound = iTimesFound + 1
                                        End If
                                    End If

                                    ' These plain-row blocks cover the combinations that show
                                    ' location but hide person.
                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Or _
                                        chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Then

                                        If shpTime IsNot Nothing Then
                                            shpTime.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpTime.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            timeOverflow(var(0).Trim(), var(1).Trim())
                                            pptRange.TextFrame.TextRange.Text = tempTimeStart & "-" & _
                                                                                tempTimeEnd
                                            iTimesFound = iTimesFound + 1
                                        End If

                                        If shpItem IsNot Nothing Then
                                            shpItem.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpItem.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            ' In this combination the topic text is written
                                            ' without Trim, unlike the other plain-row blocks on
                                            ' topic slides.
                                            pptRange.TextFrame.TextRange.Text = var(2)
                                            iTimesFound = iTimesFound + 1
                                        End If

                                        If shpLocation IsNot Nothing Then
                                            shpLocation.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpLocation.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            pptRange.TextFrame.TextRange.Text = var(4).Trim()
                                            iTimesFound = iTimesFound + 1
                                        End If
                                    End If

                                    ' With time only, each plain row gets a time cell and a topic
                                    ' cell.
                                    If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then

                                        If shpTime IsNot Nothing Then
                                            shpTime.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpTime.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            timeOverflow(var(0).Trim(), var(1).Trim())
                                            pptRange.TextFrame.TextRange.Text = tempTimeStart & "-" & _
                                                                               tempTimeEnd
                                            iTimesFound = iTimesFound + 1
                                        End If

                                        If shpItem IsNot Nothing Then
                                            shpItem.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpItem.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            pptRange.TextFrame.TextRange.Text = var(2).Trim()
                                            iTimesFound = iTimesFound + 1
                                        End If
                                    End If

                                    ' With no optional column, each plain row gets only its topic
                                    ' cell.
                                    If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then

                                        If shpItem IsNot Nothing Then
                                            shpItem.Copy()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange = tempSlide.Shapes.Paste()
                                            System.Windows.Forms.Application.DoEvents()
                                            pptRange.Left = shpItem.Left
                                            pptRange.Top = shapeTop

                                            var = Split(TaskTreeNode2.Tag, "&&&")
                                            pptRange.TextFrame.TextRange.Text = var(2).Trim()
                                            iTimesFound = iTimesFound + 1
                                        End If
                                    End If

                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Then
                                        ' The four-column scans start one below iTimesFound and
                                        ' test the plain column names, since these rows were
                                        ' pasted from the column shapes.
                                        For SlideItemCounter = iTimesFound - 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next

                                        For SlideItemCounter = iTimesFound - 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next

                                        ' In this branch the move to the next row sits inside each
                                        ' combination block, so exactly one advance happens per
                                        ' row.
                                        shapeTop = shapeTop + CSng(pptRange.Height + 5.385835)
                                        agendaRowHeight = 0
                                    End If
                                    ' With three columns, the plain-row scans start at
                                    ' iTimesFound.
                                    If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Then
                                        For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next

                                        For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next
                                        ' For example, a row pasted at Top 150 whose last cell is
                                        ' 30 points high leaves shapeTop at about 185.386 for the
                                        ' next row.
                                        shapeTop = shapeTop + CSng(pptRange.Height + 5.385835)
                                        agendaRowHeight = 0
                                    End If

                                    ' Time, topic and location rows use the same three-column
                                    ' pattern, ending with one advance of shapeTop.
                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Then
                                        For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next
                                        For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next
                                        shapeTop = shapeTop + CSng(pptRange.Height + 5.385835)
                                        agendaRowHeight = 0
                                    End If

                                    ' Topic, person and location rows follow the same three-column
                                    ' pattern.
                                    If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Then
                                        For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next
                                        For SlideItemCounter = iTimesFound To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next
                                        shapeTop = shapeTop + CSng(pptRange.Height + 5.385835)
                                        agendaRowHeight = 0
                                    End If

                                    ' With two columns, the plain-row scans start one past
                                    ' iTimesFound.
                                    If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Then
                                        For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next
                                        For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpResponsible.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next
                                        shapeTop = shapeTop + CSng(pptRange.Height + 5.385835)
                                        agendaRowHeight = 0
                                    End If
                                    ' Topic and location rows use the same two-column start.
                                    If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Then
                                        For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next
                                        For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpLocation.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next
                                        shapeTop = shapeTop + CSng(pptRange.Height + 5.385835)
                                        agendaRowHeight = 0
                                    End If
                                    ' Time and topic rows use the same two-column start.
                                    If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                        For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next
                                        For SlideItemCounter = iTimesFound + 1 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpTime.Name Or tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next
                                        shapeTop = shapeTop + CSng(pptRange.Height + 5.385835)
                                        agendaRowHeight = 0
                                    End If
                                    ' Topic-only rows start their scans two past iTimesFound.
                                    If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                        For SlideItemCounter = iTimesFound + 2 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Then

                                                If tempSlide.Shapes(SlideItemCounter).Height > agendaRowHeight Then
                                                    agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height
                                                End If
                                            End If
                                        Next
                                        For SlideItemCounter = iTimesFound + 2 To tempSlide.Shapes.Count
                                            If tempSlide.Shapes(SlideItemCounter).Name = shpItem.Name Then
                                                If Not agendaRowHeight = tempSlide.Shapes(SlideItemCounter).Height Then
                                                    tempSlide.Shapes(SlideItemCounter).Height = agendaRowHeight
                                                End If
                                            End If
                                        Next
                                        ' The row advance uses the last pasted cell's height after
                                        ' the second pass may have changed it.
                                        shapeTop = shapeTop + CSng(pptRange.Height + 5.385835)
                                        agendaRowHeight = 0
                                    End If
                                End If
                            End If
                        Next
                    Next
                Next
            End If

            'delete original slide
            Globals.ThisAddIn.activeSlidePosition = Globals.ThisAddIn.activeSlidePosition + 1
            ' activeSlidePosition is advanced by one and the view jumps there before the old slide
            ' is deleted.
            Globals.ThisAddIn.Application.ActiveWindow.View.GotoSlide(Globals.ThisAddIn.activeSlidePosition)
            ' The old slide is removed only after all inserts and moves, because every insert
            ' index above was counted with it still in place. If anything throws earlier, the
            ' slides already inserted stay in the presentation and the old slide is not deleted.
            oslidetobedeleted.Delete()
            ' Deleting the old slide moves every later slide down by one, so mSlidePosition is
            ' lowered to keep pointing at the same last inserted or moved slide. For example, a
            ' last slide at 9 is now at 8.
            mSlidePosition = mSlidePosition - 1

            'update AgendaPapCustomXml
            writeAgendaCustomXml()

        Catch ex As Exception
            ' The logger call has its own Try so that an error while logging cannot leave the
            ' Catch. Apart from the log entry, any error ends the run silently.
            Try
                ' GetCurrentMethod().Name gives "updateAgendaSlide", so each log entry carries
                ' this method's name with the error message and stack trace.
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch exl As Exception

            End Try
        Finally
            ' This runs on both success and failure: the template, opened read-only, is closed,
            ' and then the dialog closes.
            If Not agendaTemplate Is Nothing Then agendaTemplate.Close()
            ' Me.Close runs only after agendaTemplate.Close returns. An exception from that Close
            ' call would skip it.
            Me.Close()
        End Try
    End Sub

End Class

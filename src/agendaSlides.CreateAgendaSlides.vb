Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core
Imports System.Xml

Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form

#Region "methods"
    ''' <summary>
    ''' Builds the agenda from the top-level nodes of TreeView2. It first adds one or more overview
    ''' slides listing every item. When chkTopicsAgenda is checked it then adds topic slides on
    ''' which one item is drawn with the marker shapes. Shapes are copied from a template
    ''' presentation. Settings and items are collected in xmlDummy under the agenda namespace and
    ''' passed on by writeAgendaCustomXml at the end. Any exception is logged and swallowed, and in
    ''' every case the template is closed and this form is closed.
    ''' </summary>
    Private Sub createAgendaSlides()
        ' Declared outside the Try so that the Finally block can reach it. It refers to the
        ' template presentation opened read-only below. That template supplies every shape that
        ' gets copied, and its file supplies every slide that gets inserted.
        Dim thisPres As Microsoft.Office.Interop.PowerPoint.Presentation = Nothing
        Dim sliderTotalTime As Single
        Dim timeLenght As Single
        ' Running Top, in points, for the next row on the slide being filled. Every cell of a row
        ' gets this value. After each row it grows by the height of that row's last pasted cell
        ' plus a fixed gap.
        Dim totDistance As Single
        ' Loop variable of the height passes. It runs over 1-based indexes of newslide.Shapes.
        Dim ir As Integer
        ' Number of the overview slide currently being filled. It is compared with the slide
        ' number in each item's Tag, starts at 1 and only ever grows by one at a time.
        Dim helpLoop As Integer

        Dim myNsmgr As XmlNamespaceManager
        Dim ActPres As Microsoft.Office.Interop.PowerPoint.Presentation
        ' These eight references point at shapes inside thisPres, as do the four marker shapes on
        ' the next line. They are read only through Copy and Left, and only while the template
        ' stays open.
        Dim objShpTime, objShpItem, objShpResp, objShpLocId, objShpOvTime, objShpThema, objShpPerson, objShpLocation As Microsoft.Office.Interop.PowerPoint.Shape
        ' Marker shapes draw the row of the highlighted item on topic slides. objShpMarks holds
        ' the time span, objShpMark the topic, objShpRespMark the person and objShpLocMark the
        ' location. Most of them keep their own template Left when pasted.
        Dim objShpMarks, objShpMark, objShpRespMark, objShpLocMark As Microsoft.Office.Interop.PowerPoint.Shape
        ' Holds the range returned by the latest Paste. It is Nothing until the first Paste. After
        ' every row its Height decides how far totDistance moves, so the last cell pasted in a row
        ' sets the step to the next row.
        Dim sr As Microsoft.Office.Interop.PowerPoint.ShapeRange
        ' Tallest height found by the first height pass of a row. The second pass stretches lower
        ' shapes up to it. It must be 0 before a row's first pass, which is why every row ends by
        ' resetting it.
        Dim maxItemHeight As Single
        ' Body shape of the template's body slide. Only its Top and Height are read; the shape
        ' itself is never pasted.
        Dim tmpShp As Microsoft.Office.Interop.PowerPoint.Shape
        ' Slide currently receiving pasted cells. It is replaced whenever an overview or topic
        ' slide is inserted. Its SlideID is compared with currentSlideID to detect that change.
        Dim newslide As Microsoft.Office.Interop.PowerPoint.Slide
        ' Overview slide number parsed from the current item's Tag. It decides whether helpLoop
        ' must advance to a new overview slide.
        Dim itemStart As Integer
        ' Number of cells pasted onto the current slide so far. It feeds the starting index of the
        ' height passes and is set back to 0 whenever a new slide begins.
        Dim itemCount As Integer
        Dim itemDur As Integer
        Dim itemDurMinutes As Integer

        ' Fields of the Tag being processed. Each paste block splits the Tag again, so the array
        ' always matches the item whose cell is being written.
        Dim tmpArray() As String
        Dim itemTop As Single
        ' Attribute that carries a SlideID on a slide element of the XML. A fresh one is created
        ' for every slide element.
        Dim tmpAttribute As XmlAttribute

        ' Per-item element inside an items element. itemNodeStarttime through itemNodeLocation
        ' hold its five child elements.
        Dim itemNodeItems As XmlNode
        ' Despite its name, this holds the root element for the whole run. It is assigned once,
        ' and settings, the title element and slides are all appended to it.
        Dim itemNodeItem As XmlNode
        Dim itemNodeStarttime As XmlNode
        Dim itemNodeEndTime As XmlNode
        Dim itemNodeThema As XmlNode
        Dim itemNodePerson As XmlNode
        Dim itemNodeLocation As XmlNode

        Dim setNodeSettings As XmlNode
        Dim setNodeAgenda As XmlNode
        ' Reused for each element of the settings section in turn, not only for time settings.
        ' Each element is appended and filled before the next one is created in the same variable.
        Dim setNodeTime As XmlNode

        ' Container with one slide element per created slide: overview slides first, then topic
        ' slides when they are built.
        Dim setNodeSlides As XmlNode
        ' Slide element most recently opened under setNodeSlides.
        Dim setNodeSlideNode As XmlNode
        ' Items element of the current overview slide; items that land on the same slide are
        ' appended to it. Topic slides never replace it.
        Dim setNodeItemsNode As XmlNode

        ' Reused for every text node created below, whatever element it belongs to.
        Dim setNodeTimeText As XmlText

        Dim currentNode As TreeNode
        ' Top-level node whose item is highlighted on the topic slides being built. It is set to
        ' TreeView2.Nodes(g) at the start of each pass of the outer topic loop.
        Dim currentNodeFirst As TreeNode
        ' SlideID of the slide whose XML element is currently open. When it differs from
        ' newslide.SlideID, a new slide element is needed.
        Dim currentSlideID As Integer
        ' Overview slide number parsed from the Tag of node g. It is parsed again for every listed
        ' item.
        Dim currentItemNodeFirst As Integer
        ' Overview slide number parsed from the Tag of the item being listed on a topic slide.
        Dim currentItemNode As Integer
        ' Number of topic slides to build for node g. It is the node's child count, raised to 1
        ' when the node has none.
        Dim itemCountFirstNode As Integer
        
        Dim topicNewPage As Boolean
        Dim agendaThema As Microsoft.Office.Interop.PowerPoint.ShapeRange

        ' One Try wraps the whole run, from opening the template to writing the XML. The first
        ' failure anywhere skips every later step and goes straight to the Catch, then the
        ' Finally.
        Try
            ' The arguments are ReadOnly, Untitled and WithWindow in that order, so the template
            ' opens read-only and without a window. It stays open until the Finally block, because
            ' the shape references taken from it are used throughout.
            thisPres = Globals.ThisAddIn.Application.Presentations.Open(Globals.ThisAddIn.myHelpers.getApplicationPath & My.Resources.agendaLibraryPath & "\" & My.Resources.agendaTemplateName, MsoTriState.msoTrue, MsoTriState.msoFalse, MsoTriState.msoFalse)

            ' Every shape reference starts as Nothing. The matching layout block fills only the
            ' shapes its slide provides, and every paste below is guarded by IsNot Nothing, so a
            ' column that is switched off produces no shape.
            objShpTime = Nothing
            objShpItem = Nothing
            objShpResp = Nothing
            objShpLocId = Nothing
            objShpMarks = Nothing
            objShpMark = Nothing
            objShpRespMark = Nothing
            objShpLocMark = Nothing
            objShpOvTime = Nothing
            objShpThema = Nothing
            objShpPerson = Nothing
            objShpLocation = Nothing

            ' Exactly one of the eight blocks below matches the three checkboxes, and each reads
            ' its shapes by name tag from a template slide numbered in My.Settings. The four plain
            ' shapes draw normal rows on topic slides and give the column Left for every row. The
            ' four marker shapes draw the highlighted row. The four overview shapes draw the rows
            ' of the overview slides.
            If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Then
                ' An overview shape is only set in a block that also sets the plain shape of the
                ' same column, because each overview cell takes its Left from that plain shape.
                ' Time uses objShpTime, topic objShpItem, person objShpResp and location
                ' objShpLocId.
                objShpTime = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemTimeNameTagValue)
                ' Every shape of this layout is read from the same template slide, so the Left
                ' values later copied onto pasted cells come from one slide's arrangement. This
                ' block fills all twelve references.
                objShpItem = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemNameTagValue)
                objShpResp = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemResponsibleNameTagValue)
                objShpLocId = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemLocationNameTagValue)
                ' The four marker shapes read here are pasted only for the highlighted item on
                ' topic slides, never on overview slides.
                objShpMarks = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemTimeMarkerNameTagValue)
                objShpMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
                objShpRespMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemResponsibleMarkerNameTagValue)
                objShpLocMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemLocationMarkerNameTagValue)
                ' The overview shapes read here are pasted only on overview slides. Their own Left
                ' is never used, because each pasted overview cell takes the Left of its plain
                ' counterpart.
                objShpOvTime = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemTimeNameTagValue)
                objShpThema = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
                objShpPerson = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemResponsibleNameTagValue)
                objShpLocation = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemLocationNameTagValue)
            End If

            ' Time and person without location. objShpLocId, objShpLocMark and objShpLocation stay
            ' Nothing, so no location cell is drawn on either kind of slide.
            If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Then
                objShpTime = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaItemTimeNameTagValue)
                objShpItem = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaItemNameTagValue)
                objShpResp = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaItemResponsibleNameTagValue)
                objShpMarks = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaItemTimeMarkerNameTagValue)
                objShpMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
                objShpRespMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaItemResponsibleMarkerNameTagValue)
                ' Nine references are filled in this block, and the overview time shape comes from
                ' this layout's own template slide.
                objShpOvTime = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaOverviewItemTimeNameTagValue)
                objShpThema = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
                objShpPerson = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleSlideNumber), My.Settings.agendaOverviewItemResponsibleNameTagValue)
            End If

            ' Time and location without person. objShpResp, objShpRespMark and objShpPerson stay
            ' Nothing, so person cells are left out everywhere.
            If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Then
                objShpTime = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaItemTimeNameTagValue)
                objShpItem = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaItemNameTagValue)
                objShpLocId = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaItemLocationNameTagValue)
                objShpMarks = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaItemTimeMarkerNameTagValue)
                objShpMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
                objShpLocMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaItemLocationMarkerNameTagValue)
                ' The overview shapes of this layout also come from its own template slide.
                objShpOvTime = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaOverviewItemTimeNameTagValue)
                objShpThema = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
                objShpLocation = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaLocationSlideNumber), My.Settings.agendaOverviewItemLocationNameTagValue)
            End If

            ' With the time column off, objShpTime, objShpMarks and objShpOvTime stay Nothing, so
            ' no time cell is pasted on any slide.
            If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Then
                ' Location and person without time. The plain and marker shapes come from the
                ' agendaThemaResponsibleLocationSlideNumber slide.
                objShpItem = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaItemNameTagValue)
                objShpResp = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaItemResponsibleNameTagValue)
                objShpLocId = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaItemLocationNameTagValue)
                ' Of the marker shapes, only objShpMark, objShpRespMark and objShpLocMark are set
                ' in this layout, so a highlighted row has three cells.
                objShpMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
                objShpRespMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaItemResponsibleMarkerNameTagValue)
                objShpLocMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaItemLocationMarkerNameTagValue)
                ' Like the first three layouts, this one reads its overview shapes from its own
                ' template slide, not from the all-columns slide.
                objShpThema = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
                objShpPerson = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemResponsibleNameTagValue)
                objShpLocation = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemLocationNameTagValue)
            End If

            ' Person only. Topic and person are drawn, and every time and location reference stays
            ' Nothing.
            If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Then
                objShpItem = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaResponsibleSlideNumber), My.Settings.agendaItemNameTagValue)
                objShpResp = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaResponsibleSlideNumber), My.Settings.agendaItemResponsibleNameTagValue)
                objShpMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaResponsibleSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
                objShpRespMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaResponsibleSlideNumber), My.Settings.agendaItemResponsibleMarkerNameTagValue)
                ' For this layout and the three below, the overview shapes come from the
                ' agendaClockThemaResponsibleLocationSlideNumber slide, while the other shapes
                ' come from the layout's own slide. The pasted overview cells still take their
                ' Left from the layout's plain shapes.
                objShpThema = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
                ' Two overview shapes are set, so each overview row of this layout pastes a topic
                ' cell and then a person cell.
                objShpPerson = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemResponsibleNameTagValue)
            End If

            ' Location only. A topic cell and a location cell are drawn, with the plain and marker
            ' shapes taken from the agendaThemaLocationSlideNumber slide.
            If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Then
                objShpItem = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaLocationSlideNumber), My.Settings.agendaItemNameTagValue)
                objShpLocId = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaLocationSlideNumber), My.Settings.agendaItemLocationNameTagValue)
                objShpMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaLocationSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
                objShpLocMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaLocationSlideNumber), My.Settings.agendaItemLocationMarkerNameTagValue)
                ' Each overview row of this layout gets two cells, topic and then location, so the
                ' first row leaves itemCount at 2.
                objShpThema = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
                objShpLocation = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemLocationNameTagValue)
            End If

            ' Time only. Each row on either kind of slide has a time cell followed by a topic
            ' cell.
            If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then
                objShpTime = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaSlideNumber), My.Settings.agendaItemTimeNameTagValue)
                objShpItem = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaSlideNumber), My.Settings.agendaItemNameTagValue)
                objShpMarks = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaSlideNumber), My.Settings.agendaItemTimeMarkerNameTagValue)
                objShpMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
                ' Each overview row gets the time span and then the topic, so after the first row
                ' itemCount is 2.
                objShpOvTime = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemTimeNameTagValue)
                objShpThema = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
            End If

            ' With all three checkboxes off, only the topic column is drawn.
            If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then
                ' The plain topic shape and the topic marker come from the agendaThemaSlideNumber
                ' slide.
                objShpItem = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaSlideNumber), My.Settings.agendaItemNameTagValue)
                objShpMark = getShapeByNameTag(thisPres.Slides(My.Settings.agendaThemaSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
                ' With one overview cell per row, itemCount equals the number of rows already
                ' drawn on the current overview slide.
                objShpThema = getShapeByNameTag(thisPres.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaOverviewItemThemaNameTagValue)
            End If

            ' Runs once per build, after the shape references are chosen and before the first
            ' slide is inserted or any XML is written.
            calculateAgendaSlide()
            ' InsertFromFile puts the template slide after position mSlidePosition, so the new
            ' slide sits at mSlidePosition + 1. The increment below keeps mSlidePosition on the
            ' newest slide, and the next insert goes after it. The slide is read from the file
            ' named by thisPres.FullName, not from the open copy; the open copy only serves as a
            ' source of shapes.
            Globals.ThisAddIn.Application.ActivePresentation.Slides.InsertFromFile(thisPres.FullName, mSlidePosition, My.Settings.outlineTempSlideNumber, My.Settings.outlineTempSlideNumber)
            mSlidePosition += 1
            ' Slides is indexed from 1, so after the increment this returns the slide just
            ' inserted. For example, with mSlidePosition at 3 before the insert, the new slide
            ' lands at position 4, mSlidePosition becomes 4, and Slides(4) is that slide.
            newslide = Globals.ThisAddIn.Application.ActivePresentation.Slides(mSlidePosition)
            ' tmpShp is the body shape of the template's body slide. Its Top is where the first
            ' row of every overview and topic slide starts.
            tmpShp = getShapeByNameTag(thisPres.Slides(My.Settings.bodySlideNumber), My.Settings.bodyNameTagValue)
            ' Slides are recorded by SlideID rather than by index, because a slide keeps its
            ' SlideID when other slides are inserted or moved. Comparing currentSlideID with
            ' newslide.SlideID later tells whether an item went onto a new slide.
            currentSlideID = newslide.SlideID
            itemTop = tmpShp.Top
            ' The first overview slide counts as slide number 1, so items tagged 1 go onto the
            ' slide inserted above.
            helpLoop = 1
            sliderTotalTime = 0
            timeLenght = 0
            totDistance = tmpShp.Top + tmpShp.Height
            tmpArray = Nothing
            sr = Nothing
            ' Starting at 0 means the first height pass can only raise the value, so the first
            ' shape examined sets it.
            maxItemHeight = 0
            itemCount = 0
            itemStart = 0
            itemDur = 0
            itemDurMinutes = 0

            currentItemNodeFirst = 1
            currentNodeFirst = Nothing
            currentNode = Nothing


            ' The "qs" prefix maps to the same namespace URN that every CreateNode call below
            ' uses.
            myNsmgr = New XmlNamespaceManager(xmlDummy.NameTable)
            myNsmgr.AddNamespace("qs", My.Settings.agendaNamespaceUrn)

            'make root
            itemNodeItem = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "agenda", My.Settings.agendaNamespaceUrn)
            ' An XmlDocument holds only one document element, so xmlDummy must have no root yet
            ' when this runs. Otherwise this line throws and the run ends in the Catch after the
            ' first overview slide was already inserted.
            xmlDummy.AppendChild(itemNodeItem)
            'make settings part
            setNodeSettings = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "settings", My.Settings.agendaNamespaceUrn)
            ' The root gets three children in this order: settings, a second element also named
            ' agenda that holds the title, and slides. The finished tree reads qs:agenda
            ' containing qs:settings, qs:agenda and qs:slides.
            itemNodeItem.AppendChild(setNodeSettings)
            'timeVisible
            setNodeTime = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "timeVisible", My.Settings.agendaNamespaceUrn)
            ' The settings children are appended in a fixed order: timeVisible, timeFormat,
            ' personVisible, locationVisible, topicsVisible, startTime, endTime and duration.
            setNodeSettings.AppendChild(setNodeTime)
            ' The Boolean is turned into text implicitly, so the element holds "True" or "False".
            ' The same applies to personVisible, locationVisible and topicsVisible.
            setNodeTimeText = xmlDummy.CreateTextNode(chkTime.Checked)
            setNodeTime.AppendChild(setNodeTimeText)
            'timeformat
            setNodeTime = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "timeFormat", My.Settings.agendaNamespaceUrn)
            ' timeFormat is appended before its text is known. One of the three checks below fills
            ' it.
            setNodeSettings.AppendChild(setNodeTime)
            ' The three format checks are independent. If none of the radio buttons is checked,
            ' the timeFormat element stays empty.
            If rdo24h.Checked = True Then
                setNodeTimeText = xmlDummy.CreateTextNode("24h")
                setNodeTime.AppendChild(setNodeTimeText)
            End If
            ' Each check appends its own text node. If two buttons reported Checked, the element
            ' would hold both words run together, for example 24h12h.
            If rdo12h.Checked = True Then
                setNodeTimeText = xmlDummy.CreateTextNode("12h")
                setNodeTime.AppendChild(setNodeTimeText)
            End If
            If rdoDuration.Checked = True Then
                setNodeTimeText = xmlDummy.CreateTextNode("duration")
                setNodeTime.AppendChild(setNodeTimeText)
            End If
            'personVisible
            setNodeTime = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "personVisible", My.Settings.agendaNamespaceUrn)
            ' personVisible reflects chkResponsible, the checkbox that also decides whether person
            ' cells are drawn.
            setNodeSettings.AppendChild(setNodeTime)
            setNodeTimeText = xmlDummy.CreateTextNode(chkResponsible.Checked)
            setNodeTime.AppendChild(setNodeTimeText)
            'locationVisible
            setNodeTime = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "locationVisible", My.Settings.agendaNamespaceUrn)
            setNodeSettings.AppendChild(setNodeTime)
            ' locationVisible reflects chkLocation, the checkbox that also decides whether
            ' location cells are drawn.
            setNodeTimeText = xmlDummy.CreateTextNode(chkLocation.Checked)
            setNodeTime.AppendChild(setNodeTimeText)
            'topicsVisible
            setNodeTime = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "topicsVisible", My.Settings.agendaNamespaceUrn)
            setNodeSettings.AppendChild(setNodeTime)
            ' topicsVisible records chkTopicsAgenda, the same checkbox that decides further down
            ' whether any topic slides are built.
            setNodeTimeText = xmlDummy.CreateTextNode(chkTopicsAgenda.Checked)
            setNodeTime.AppendChild(setNodeTimeText)
            'starttime
            setNodeTime = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "startTime", My.Settings.agendaNamespaceUrn)
            setNodeSettings.AppendChild(setNodeTime)
            ' startTime, endTime and duration are stored as the raw textbox text without any
            ' check.
            setNodeTimeText = xmlDummy.CreateTextNode(txtStart.Text)
            setNodeTime.AppendChild(setNodeTimeText)
            'endtime
            setNodeTime = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "endTime", My.Settings.agendaNamespaceUrn)
            setNodeSettings.AppendChild(setNodeTime)
            setNodeTimeText = xmlDummy.CreateTextNode(txtEnd.Text)
            setNodeTime.AppendChild(setNodeTimeText)
            'duration
            setNodeTime = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "duration", My.Settings.agendaNamespaceUrn)
            setNodeSettings.AppendChild(setNodeTime)
            setNodeTimeText = xmlDummy.CreateTextNode(txtDuration.Text)
            setNodeTime.AppendChild(setNodeTimeText)
            'Agenda Title
            setNodeAgenda = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "agenda", My.Settings.agendaNamespaceUrn)
            ' This element shares the local name and namespace of the root but is a child of it.
            ' It carries the agenda title.
            itemNodeItem.AppendChild(setNodeAgenda)
            ' The same txtTitleAgenda text is written into the title placeholder of every overview
            ' and topic slide that has one.
            setNodeTimeText = xmlDummy.CreateTextNode(txtTitleAgenda.Text)
            setNodeAgenda.AppendChild(setNodeTimeText)

            'agendaitems
            setNodeSlides = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "slides", My.Settings.agendaNamespaceUrn)
            ' slides receives one slide element per created slide, in creation order: overview
            ' slides first, then topic slides when they are built.
            itemNodeItem.AppendChild(setNodeSlides)
            ' The element for the first overview slide is created before the loop, because items
            ' on that slide find currentSlideID unchanged and are appended straight to
            ' setNodeItemsNode.
            setNodeSlideNode = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "slide", My.Settings.agendaNamespaceUrn)
            setNodeSlides.AppendChild(setNodeSlideNode)
            ' CreateAttribute is given a plain name here, so the attribute has no prefix and no
            ' namespace, unlike the qs elements around it.
            tmpAttribute = xmlDummy.CreateAttribute("slideId")
            setNodeSlideNode.Attributes.Append(tmpAttribute)
            ' The Integer SlideID is stored as its decimal text.
            tmpAttribute.Value = currentSlideID
            ' This items element receives every item that lands on the first overview slide.
            setNodeItemsNode = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "items", My.Settings.agendaNamespaceUrn)
            setNodeSlideNode.AppendChild(setNodeItemsNode)

            ' Rows start at the top of the body shape.
            totDistance = tmpShp.Top
            ' Cell counting also restarts for the first overview slide.
            itemCount = 0


            ' Only top-level nodes are listed on the overview slides.
            For Each myItem As TreeNode In TreeView2.Nodes
                ' Each Tag is a string of fields joined by "&&&": 0 start time, 1 end time, 2
                ' topic, 3 person, 4 location, then the overview slide number. The slide number is
                ' read from field 5 when there are exactly six fields and from field 6 otherwise.
                ' For example "09:00&&&09:30&&&Welcome&&&Host&&&Hall&&&1" splits into six parts
                ' and gives slide number 1. A Tag with fewer than six fields, including an empty
                ' one, fails on tmpArray(6) and ends the run in the Catch, leaving the slides
                ' inserted so far in place.
                tmpArray = Split(myItem.Tag, "&&&")
                ' Split converts the Object Tag to String implicitly. With seven or more fields,
                ' the slide number comes from field 6 and field 5 is ignored. For example,
                ' "a&&&b&&&c&&&d&&&e&&&x&&&2" yields 2.
                If tmpArray.Count = 6 Then
                    ' The slide number is converted from text to Integer implicitly, so a
                    ' non-numeric value throws and ends the run in the Catch.
                    itemStart = tmpArray(5)
                Else
                    itemStart = tmpArray(6)
                End If
                ' helpLoop is the number of the overview slide being filled. It grows by at most
                ' one per item, so items must be ordered by slide number. Numbers 1,1,2,2,3 give
                ' three overview slides. A number lower than the current one stays on the current
                ' slide. A jump from 1 to 3 still opens only one new slide.
                If itemStart > helpLoop Then
                    ' With helpLoop at 1 and an item tagged 2, helpLoop becomes 2, and the next
                    ' overview slide is opened before the item is drawn.
                    helpLoop += 1
                    ' A new overview slide is inserted from the same template slide, and the row
                    ' position and shape count restart for it.
                    Globals.ThisAddIn.Application.ActivePresentation.Slides.InsertFromFile(thisPres.FullName, mSlidePosition, My.Settings.outlineTempSlideNumber, My.Settings.outlineTempSlideNumber)
                    mSlidePosition += 1
                    ' From here this item and all later rows paste onto the new slide. The SlideID
                    ' check further down opens a new slide element for it.
                    newslide = Globals.ThisAddIn.Application.ActivePresentation.Slides(mSlidePosition)
                    totDistance = tmpShp.Top
                    itemCount = 0
                End If
                ' Shapes.Title raises an error when the slide has no title placeholder, so
                ' HasTitle is checked first.
                If newslide.Shapes.HasTitle = MsoTriState.msoTrue Then
                    ' The title is written once per item, so a slide holding five items has its
                    ' title set five times to the same text.
                    newslide.Shapes.Title.TextFrame.TextRange.Text = txtTitleAgenda.Text
                End If

                ' In Visual Basic And binds tighter than Or, so this reads as four complete
                ' checkbox combinations joined by Or, which means every layout with chkResponsible
                ' checked. The other combined conditions in this method are read the same way.
                If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Or chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Or chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Or chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Then
                    ' Only the four layouts with chkResponsible checked reach this group. Among
                    ' them, objShpOvTime is set only when chkTime is checked too.
                    If objShpOvTime IsNot Nothing Then
                        ' Each cell is made by copying the template shape through the clipboard
                        ' and pasting it onto the slide, so it keeps the template's size, font and
                        ' fill. Application.DoEvents processes pending window messages between the
                        ' steps, so events of this form can run while the slides are built. The
                        ' checkboxes are read again for every item, so they must not change during
                        ' the run.
                        objShpOvTime.Copy()
                        Application.DoEvents()
                        sr = newslide.Shapes.Paste
                        Application.DoEvents()
                        ' Paste returns a ShapeRange. Only its Left and Top are set; width and
                        ' height stay those of the template shape.
                        sr.Left = objShpTime.Left
                        ' All cells of a row get the same Top, totDistance.
                        sr.Top = totDistance
                        ' Every cell block splits the Tag itself, so a block does not depend on
                        ' which earlier block ran for this item.
                        tmpArray = Split(myItem.Tag, "&&&")

                        ' timeOverflow sets tempTimeStart and tempTimeEnd, which the next line
                        ' reads, so this call must run first for the same item.
                        timeOverflow(tmpArray(0).Trim, tmpArray(1).Trim)

                        ' The start and end text are joined by a hyphen without spaces.
                        sr.TextFrame.TextRange.Text = tempTimeStart & "-" & tempTimeEnd
                        ' itemCount counts the shapes pasted onto the current slide since it was
                        ' started and is reset with every new slide. The height loops below use it
                        ' as their lower index.
                        itemCount += 1
                    End If
                    ' objShpThema is set in every layout, so every overview row has a topic cell.
                    If objShpThema IsNot Nothing Then
                        objShpThema.Copy()
                        Application.DoEvents()
                        sr = newslide.Shapes.Paste
                        Application.DoEvents()
                        ' objShpItem is also set in every layout, so this Left is available for
                        ' every topic cell.
                        sr.Left = objShpItem.Left
                        sr.Top = totDistance
                        tmpArray = Split(myItem.Tag, "&&&")
                        ' The topic goes onto the slide untrimmed, while person and location are
                        ' trimmed. The XML copy below trims all fields.
                        sr.TextFrame.TextRange.Text = tmpArray(2)
                        itemCount += 1
                    End If
                    ' objShpPerson is set only in layouts with chkResponsible checked, and each of
                    ' them also sets objShpResp for the Left below.
                    If objShpPerson IsNot Nothing Then
                        objShpPerson.Copy()
                        Application.DoEvents()
                        sr = newslide.Shapes.Paste
                        Application.DoEvents()
                        sr.Left = objShpResp.Left
                        sr.Top = totDistance
                        tmpArray = Split(myItem.Tag, "&&&")
                        ' Field 3 is the person. Trim strips spaces around the &&& separators, so
                        ' " Host " becomes "Host".
                        sr.TextFrame.TextRange.Text = tmpArray(3).Trim
                        itemCount += 1
                    End If
                    ' objShpLocation is set only in layouts with chkLocation checked, and those
                    ' layouts also set objShpLocId for the Left.
                    If objShpLocation IsNot Nothing Then
                        objShpLocation.Copy()
                        Application.DoEvents()
                        sr = newslide.Shapes.Paste
                        Application.DoEvents()
                        sr.Left = objShpLocId.Left
                        sr.Top = totDistance
                        tmpArray = Split(myItem.Tag, "&&&")
                        ' Field 4 is the location, trimmed like the person.
                        sr.TextFrame.TextRange.Text = tmpArray(4).Trim
                        itemCount += 1
                    End If
                End If

                ' Reached by the two layouts with location but no person. In the time-and-location
                ' layout a row gets three cells. In the location-only layout objShpOvTime is
                ' Nothing, so a row gets topic and location.
                If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Or chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Then
                    If objShpOvTime IsNot Nothing Then
                        objShpOvTime.Copy()
                        Application.DoEvents()
                        sr = newslide.Shapes.Paste
                        Application.DoEvents()
                        sr.Left = objShpTime.Left
                        sr.Top = totDistance
                        tmpArray = Split(myItem.Tag, "&&&")

                        ' The start and end fields are trimmed before timeOverflow sees them, so
                        ' spaces next to the separators do not reach it.
                        timeOverflow(tmpArray(0).Trim, tmpArray(1).Trim)

                        sr.TextFrame.TextRange.Text = tempTimeStart & "-" & tempTimeEnd
                        itemCount += 1
                    End If
                    If objShpThema IsNot Nothing Then
                        objShpThema.Copy()
                        Application.DoEvents()
                        sr = newslide.Shapes.Paste
                        Application.DoEvents()
                        sr.Left = objShpItem.Left
                        sr.Top = totDistance
                        tmpArray = Split(myItem.Tag, "&&&")
                        sr.TextFrame.TextRange.Text = tmpArray(2)
                        itemCount += 1
                    End If
                    If objShpLocation IsNot Nothing Then
                        objShpLocation.Copy()
                        Application.DoEvents()
                        sr = newslide.Shapes.Paste
                        Application.DoEvents()
                        sr.Left = objShpLocId.Left
                        sr.Top = totDistance
                        tmpArray = Split(myItem.Tag, "&&&")
                        sr.TextFrame.TextRange.Text = tmpArray(4).Trim
                        itemCount += 1
                    End If
                End If

                ' Reached only by the time-only layout: a time cell, then a topic cell.
                If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then
                    If objShpOvTime IsNot Nothing Then
                        objShpOvTime.Copy()
                        Application.DoEvents()
                        sr = newslide.Shapes.Paste
                        Application.DoEvents()
                        sr.Left = objShpTime.Left
                        sr.Top = totDistance
                        tmpArray = Split(myItem.Tag, "&&&")

                        timeOverflow(tmpArray(0).Trim, tmpArray(1).Trim)

                        sr.TextFrame.TextRange.Text = tempTimeStart & "-" & tempTimeEnd
                        itemCount += 1
                    End If
                    If objShpThema IsNot Nothing Then
                        objShpThema.Copy()
                        Application.DoEvents()
                        sr = newslide.Shapes.Paste
                        Application.DoEvents()
                        sr.Left = objShpItem.Left
                        sr.Top = totDistance
                        tmpArray = Split(myItem.Tag, "&&&")
                        sr.TextFrame.TextRange.Text = tmpArray(2)
                        itemCount += 1
                    End If
                End If
                ' Topic-only layout: exactly one cell per row.
                If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then
                    If objShpThema IsNot Nothing Then
                        objShpThema.Copy()
                        Application.DoEvents()
                        sr = newslide.Shapes.Paste
                        Application.DoEvents()
                        sr.Left = objShpItem.Left
                        sr.Top = totDistance
                        tmpArray = Split(myItem.Tag, "&&&")
                        sr.TextFrame.TextRange.Text = tmpArray(2)
                        itemCount += 1
                    End If
                End If

                ' Shape indexes are 1-based and the range runs to the last shape on the slide. The
                ' starting offset from itemCount (minus one, zero, plus one or plus two) differs
                ' per layout. With itemCount = 4 and six shapes on the slide, the loops cover
                ' shapes 3 to 6. The first loop finds the tallest shape in that range and the
                ' second gives all of them that height, so the cells of a row share their top and
                ' bottom.
                If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Then
                    ' The upper bound is evaluated once when the For starts, and no shapes are
                    ' added inside the loop, so the count cannot change during it. In this layout
                    ' a first row leaves itemCount at 4, so the pass starts at shape 3.
                    For ir = itemCount - 1 To newslide.Shapes.Count
                        If newslide.Shapes(ir).Height > maxItemHeight Then
                            ' maxItemHeight is a Single, so each height is kept as it is when
                            ' assigned, and shapes are compared against the exact tallest height.
                            maxItemHeight = newslide.Shapes(ir).Height
                        End If
                    Next ir
                    ' The second pass runs over the same range after the first, so maxItemHeight
                    ' already holds the final maximum when shapes are resized.
                    For ir = itemCount - 1 To newslide.Shapes.Count
                        If maxItemHeight <> newslide.Shapes(ir).Height Then
                            ' Only shapes lower than the maximum are resized; the tallest one
                            ' keeps its height.
                            newslide.Shapes(ir).Height = maxItemHeight
                        End If
                    Next ir
                End If
                ' Time and person layout. A row pastes three cells, so a first row gives itemCount
                ' 3 and both passes start at shape 3.
                If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Then
                    For ir = itemCount To newslide.Shapes.Count
                        If newslide.Shapes(ir).Height > maxItemHeight Then
                            maxItemHeight = newslide.Shapes(ir).Height
                        End If
                    Next ir
                    For ir = itemCount To newslide.Shapes.Count
                        If maxItemHeight <> newslide.Shapes(ir).Height Then
                            newslide.Shapes(ir).Height = maxItemHeight
                        End If
                    Next ir
                End If
                ' Time and location layout. It also pastes three cells per row, so a first row
                ' starts the passes at shape 3.
                If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Then
                    For ir = itemCount To newslide.Shapes.Count
                        If newslide.Shapes(ir).Height > maxItemHeight Then
                            maxItemHeight = newslide.Shapes(ir).Height
                        End If
                    Next ir
                    For ir = itemCount To newslide.Shapes.Count
                        If maxItemHeight <> newslide.Shapes(ir).Height Then
                            newslide.Shapes(ir).Height = maxItemHeight
                        End If
                    Next ir
                End If
                ' Location and person without time. Three cells per row, so a first row also
                ' starts the passes at shape 3.
                If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Then
                    For ir = itemCount To newslide.Shapes.Count
                        If newslide.Shapes(ir).Height > maxItemHeight Then
                            maxItemHeight = newslide.Shapes(ir).Height
                        End If
                    Next ir
                    For ir = itemCount To newslide.Shapes.Count
                        If maxItemHeight <> newslide.Shapes(ir).Height Then
                            newslide.Shapes(ir).Height = maxItemHeight
                        End If
                    Next ir
                End If
                ' The three two-cell layouts. A first row leaves itemCount at 2, and itemCount + 1
                ' starts the passes at shape 3.
                If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Or chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Or chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then
                    For ir = itemCount + 1 To newslide.Shapes.Count
                        If newslide.Shapes(ir).Height > maxItemHeight Then
                            maxItemHeight = newslide.Shapes(ir).Height
                        End If
                    Next ir
                    For ir = itemCount + 1 To newslide.Shapes.Count
                        If maxItemHeight <> newslide.Shapes(ir).Height Then
                            newslide.Shapes(ir).Height = maxItemHeight
                        End If
                    Next ir
                End If
                ' Topic-only layout. A first row gives itemCount 1, and itemCount + 2 starts at
                ' shape 3. Across all eight layouts, the first row of a slide therefore starts its
                ' passes at index 3; on the second row the start is 7, 6, 5 or 4 depending on the
                ' layout.
                If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then
                    For ir = itemCount + 2 To newslide.Shapes.Count
                        If newslide.Shapes(ir).Height > maxItemHeight Then
                            maxItemHeight = newslide.Shapes(ir).Height
                        End If
                    Next ir
                    For ir = itemCount + 2 To newslide.Shapes.Count
                        If maxItemHeight <> newslide.Shapes(ir).Height Then
                            newslide.Shapes(ir).Height = maxItemHeight
                        End If
                    Next ir
                End If

                ' The next row starts below the last pasted shape, measured after the height
                ' loops, plus a fixed 5.385835 points. For example, a row at Top 100 whose last
                ' shape is 20 high puts the next row at 125.385835. sr is the last pasted range,
                ' so a row where nothing was pasted reuses the previous range's height.
                totDistance += sr.Height + 5.385835
                ' The height is reset so the next row is measured on its own.
                maxItemHeight = 0

                'cAgendaSlide save the xml data agenda

                If currentSlideID = newslide.SlideID Then

                    ' The item landed on the same slide as the previous one, so it goes under the
                    ' current items element. All five fields are stored trimmed whatever the
                    ' layout, so columns hidden on the slide are still saved.
                    itemNodeItems = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "item", My.Settings.agendaNamespaceUrn)
                    ' Items are appended in TreeView2 order, so the XML lists them in the order
                    ' they appear on the slide.
                    setNodeItemsNode.AppendChild(itemNodeItems)
                    tmpArray = Split(myItem.Tag, "&&&")

                    'make itempart
                    'starttime
                    itemNodeStarttime = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "startTime", My.Settings.agendaNamespaceUrn)
                    ' Each item gets five children in a fixed order: startTime, endTime, thema,
                    ' person and location, filled from Tag fields 0 to 4.
                    itemNodeItems.AppendChild(itemNodeStarttime)
                    ' The stored start and end times are the trimmed Tag fields, not the
                    ' tempTimeStart and tempTimeEnd text drawn on the slide.
                    setNodeTimeText = xmlDummy.CreateTextNode(tmpArray(0).Trim)
                    itemNodeStarttime.AppendChild(setNodeTimeText)
                    'endtime
                    itemNodeEndTime = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "endTime", My.Settings.agendaNamespaceUrn)
                    itemNodeItems.AppendChild(itemNodeEndTime)
                    setNodeTimeText = xmlDummy.CreateTextNode(tmpArray(1).Trim)
                    itemNodeEndTime.AppendChild(setNodeTimeText)
                    'topic
                    itemNodeThema = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "thema", My.Settings.agendaNamespaceUrn)
                    itemNodeItems.AppendChild(itemNodeThema)
                    ' The topic is stored trimmed in the thema element, even though the slide
                    ' shows it untrimmed.
                    setNodeTimeText = xmlDummy.CreateTextNode(tmpArray(2).Trim)
                    itemNodeThema.AppendChild(setNodeTimeText)
                    'person
                    itemNodePerson = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "person", My.Settings.agendaNamespaceUrn)
                    itemNodeItems.AppendChild(itemNodePerson)
                    setNodeTimeText = xmlDummy.CreateTextNode(tmpArray(3).Trim)
                    itemNodePerson.AppendChild(setNodeTimeText)
                    'location
                    itemNodeLocation = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "location", My.Settings.agendaNamespaceUrn)
                    itemNodeItems.AppendChild(itemNodeLocation)
                    setNodeTimeText = xmlDummy.CreateTextNode(tmpArray(4).Trim)
                    itemNodeLocation.AppendChild(setNodeTimeText)


                Else
                    'make new slide part
                    currentSlideID = newslide.SlideID
                    ' The item landed on a new overview slide, so a new slide element with its own
                    ' items element is opened and the item becomes its first entry.
                    setNodeSlideNode = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "slide", My.Settings.agendaNamespaceUrn)
                    ' The new slide element follows the previous one under slides, so slide
                    ' elements appear in the order the overview slides were opened.
                    setNodeSlides.AppendChild(setNodeSlideNode)
                    tmpAttribute = xmlDummy.CreateAttribute("SlideId")
                    setNodeSlideNode.Attributes.Append(tmpAttribute)
                    ' Holds the SlideID of the overview slide just opened by helpLoop, written as
                    ' decimal text.
                    tmpAttribute.Value = currentSlideID
                    ' This items element replaces the previous one. Later items on the same slide
                    ' take the If branch above and append here.
                    setNodeItemsNode = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "items", My.Settings.agendaNamespaceUrn)
                    setNodeSlideNode.AppendChild(setNodeItemsNode)
                    'make item part
                    itemNodeItems = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "item", My.Settings.agendaNamespaceUrn)
                    setNodeItemsNode.AppendChild(itemNodeItems)
                    tmpArray = Split(myItem.Tag, "&&&")

                    'make itempart
                    'starttime
                    itemNodeStarttime = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "startTime", My.Settings.agendaNamespaceUrn)
                    ' The five field elements are built exactly as in the branch above, from the
                    ' same trimmed fields.
                    itemNodeItems.AppendChild(itemNodeStarttime)
                    setNodeTimeText = xmlDummy.CreateTextNode(tmpArray(0).Trim)
                    itemNodeStarttime.AppendChild(setNodeTimeText)
                    'endtime
                    itemNodeEndTime = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "endTime", My.Settings.agendaNamespaceUrn)
                    itemNodeItems.AppendChild(itemNodeEndTime)
                    setNodeTimeText = xmlDummy.CreateTextNode(tmpArray(1).Trim)
                    itemNodeEndTime.AppendChild(setNodeTimeText)
                    'topic
                    itemNodeThema = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "thema", My.Settings.agendaNamespaceUrn)
                    itemNodeItems.AppendChild(itemNodeThema)
                    setNodeTimeText = xmlDummy.CreateTextNode(tmpArray(2).Trim)
                    itemNodeThema.AppendChild(setNodeTimeText)
                    'person
                    itemNodePerson = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "person", My.Settings.agendaNamespaceUrn)
                    itemNodeItems.AppendChild(itemNodePerson)
                    setNodeTimeText = xmlDummy.CreateTextNode(tmpArray(3).Trim)
                    itemNodePerson.AppendChild(setNodeTimeText)
                    'location
                    itemNodeLocation = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "location", My.Settings.agendaNamespaceUrn)
                    itemNodeItems.AppendChild(itemNodeLocation)
                    setNodeTimeText = xmlDummy.CreateTextNode(tmpArray(4).Trim)
                    itemNodeLocation.AppendChild(setNodeTimeText)

                End If

            Next


            ' Topic slides follow the overview slides. For each top-level node g, one slide is
            ' inserted per child node of g, and at least one. A node with three children gets
            ' three slides; a node without children gets one. Every topic slide lists all
            ' top-level items again, with item g drawn using the marker shapes.
            If chkTopicsAgenda.Checked = True Then


                topicNewPage = False
                agendaThema = Nothing
                ' g runs over the top-level nodes by 0-based index. The same index is compared
                ' with item.Index further down to pick the highlighted row.
                For g As Integer = 0 To TreeView2.Nodes.Count - 1
                    currentNodeFirst = TreeView2.Nodes(g)
                    ' Nodes.Count counts direct children only, so grandchildren add no topic
                    ' slides.
                    itemCountFirstNode = currentNodeFirst.Nodes.Count
                    ' A node without children is treated as having one, so it still gets a topic
                    ' slide.
                    If itemCountFirstNode = 0 Then
                        itemCountFirstNode = 1
                    End If
                    ' h is only a counter; the body never reads it, so every slide made for node g
                    ' lists the same rows with the same highlight. For example, if Nodes(0) has
                    ' two children and Nodes(1) has none, three topic slides result: two
                    ' highlighting item 0 and one highlighting item 1.
                    For h As Integer = 0 To itemCountFirstNode - 1
                        ' mSlidePosition keeps growing, so topic slides come after the overview
                        ' slides in the order of the nodes.
                        Globals.ThisAddIn.Application.ActivePresentation.Slides.InsertFromFile(thisPres.FullName, mSlidePosition, My.Settings.outlineTempSlideNumber, My.Settings.outlineTempSlideNumber)
                        mSlidePosition += 1
                        ' newslide now holds the fresh topic slide. Its SlideID differs from
                        ' currentSlideID, so the first listed item opens a slide element for it.
                        newslide = Globals.ThisAddIn.Application.ActivePresentation.Slides(mSlidePosition)
                        ' Unlike the overview loop, the title is set only once per topic slide
                        ' here.
                        If newslide.Shapes.HasTitle = MsoTriState.msoTrue Then
                            newslide.Shapes.Title.TextFrame.TextRange.Text = txtTitleAgenda.Text
                        End If

                        ' Every topic slide starts its rows at the top of the body shape again.
                        totDistance = tmpShp.Top
                        ' Cell counting restarts for each topic slide, which keeps the start index
                        ' of the height passes tied to this slide's own shapes.
                        itemCount = 0

                        ' Each topic slide lists every top-level item, so n items without children
                        ' give n topic slides of n rows each.
                        For Each item As TreeNode In TreeView2.Nodes
                            'cAgendaSlide save the xml data agenda

                            If currentSlideID <> newslide.SlideID Then

                                ' A topic slide is recorded only as a slide element with its
                                ' SlideId attribute. No items element is written for it, so its
                                ' rows are not stored in the XML.
                                currentSlideID = newslide.SlideID
                                setNodeSlideNode = xmlDummy.CreateNode(XmlNodeType.Element, "qs", "slide", My.Settings.agendaNamespaceUrn)
                                ' Topic slide elements follow all overview slide elements under
                                ' slides, in the order the slides were inserted.
                                setNodeSlides.AppendChild(setNodeSlideNode)
                                tmpAttribute = xmlDummy.CreateAttribute("SlideId")
                                setNodeSlideNode.Attributes.Append(tmpAttribute)
                                tmpAttribute.Value = currentSlideID

                            End If

                            ' The slide number of the listed item and that of node g are parsed
                            ' again for every item, with the same six-field rule as above.
                            tmpArray = Split(item.Tag, "&&&")
                            If tmpArray.Count = 6 Then
                                currentItemNode = tmpArray(5)
                            Else
                                currentItemNode = tmpArray(6)
                            End If
                            ' currentNodeFirst is TreeView2.Nodes(g), set before the slide loop.
                            tmpArray = Split(currentNodeFirst.Tag, "&&&")
                            If tmpArray.Count = 6 Then
                                currentItemNodeFirst = tmpArray(5)
                            Else
                                ' For example, an item tagged with slide 2 while node g is tagged
                                ' with slide 1 compares unequal and goes through the Else branch
                                ' further down.
                                currentItemNodeFirst = tmpArray(6)
                            End If


                            ' Items on the same overview slide as node g go through this branch
                            ' and all others through the Else. Both draw non-highlighted rows with
                            ' the same plain shapes.
                            If currentItemNodeFirst = currentItemNode Then

                                ' TreeNode.Index is the position within TreeView2.Nodes, the
                                ' collection g indexes, so only node g itself is drawn with the
                                ' markers.
                                If item.Index = g Then
                                    ' Marker cells for the highlighted row in the four layouts
                                    ' with chkResponsible checked.
                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Or chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Or chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Or chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Then
                                        ' objShpMarks is only set in layouts with the time column,
                                        ' as is objShpTime, whose Left it takes here.
                                        If objShpMarks IsNot Nothing Then
                                            ' objShpMarks is Nothing in the two layouts here
                                            ' without time, so their highlighted rows begin with
                                            ' the topic marker.
                                            objShpMarks.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpTime.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            ' As on the overview slides, the time text comes from
                                            ' timeOverflow, called with this item's trimmed start
                                            ' and end fields.
                                            timeOverflow(tmpArray(0).Trim, tmpArray(1).Trim)
                                            sr.TextFrame.TextRange.Text = tempTimeStart & "-" & tempTimeEnd
                                            itemCount += 1
                                        End If
                                        ' objShpMark is set in every layout, so every highlighted
                                        ' row has at least its topic cell.
                                        If objShpMark IsNot Nothing Then
                                            objShpMark.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            ' The marker shapes keep the Left they have on the
                                            ' template slide.
                                            sr.Left = objShpMark.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            sr.TextFrame.TextRange.Text = tmpArray(2)
                                            itemCount += 1
                                        End If
                                        ' objShpRespMark is set only in layouts with
                                        ' chkResponsible checked.
                                        If objShpRespMark IsNot Nothing Then
                                            objShpRespMark.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpRespMark.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            sr.TextFrame.TextRange.Text = tmpArray(3).Trim
                                            itemCount += 1
                                        End If
                                        ' objShpLocMark is set only in layouts with chkLocation
                                        ' checked.
                                        If objShpLocMark IsNot Nothing Then
                                            objShpLocMark.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpLocMark.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            sr.TextFrame.TextRange.Text = tmpArray(4).Trim
                                            itemCount += 1
                                        End If
                                    End If
                                    ' Location without person. The highlighted row gets time,
                                    ' topic and location markers, or only topic and location when
                                    ' time is off.
                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Or chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Then
                                        If objShpMarks IsNot Nothing Then
                                            objShpMarks.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            ' Here objShpMarks keeps its own template Left, while
                                            ' the responsible group above placed it at
                                            ' objShpTime.Left.
                                            sr.Left = objShpMarks.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")

                                            timeOverflow(tmpArray(0).Trim, tmpArray(1).Trim)

                                            sr.TextFrame.TextRange.Text = tempTimeStart & "-" & tempTimeEnd
                                            itemCount += 1
                                        End If
                                        If objShpMark IsNot Nothing Then
                                            objShpMark.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpMark.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            sr.TextFrame.TextRange.Text = tmpArray(2)
                                            itemCount += 1
                                        End If
                                        If objShpLocMark IsNot Nothing Then
                                            objShpLocMark.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpLocMark.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            sr.TextFrame.TextRange.Text = tmpArray(4).Trim
                                            itemCount += 1
                                        End If
                                    End If
                                    ' Time only: the time marker, then the topic marker.
                                    If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                        If objShpMarks IsNot Nothing Then
                                            objShpMarks.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpMarks.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")

                                            timeOverflow(tmpArray(0).Trim, tmpArray(1).Trim)

                                            sr.TextFrame.TextRange.Text = tempTimeStart & "-" & tempTimeEnd
                                            itemCount += 1
                                        End If
                                        If objShpMark IsNot Nothing Then
                                            objShpMark.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpMark.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            sr.TextFrame.TextRange.Text = tmpArray(2)
                                            itemCount += 1
                                        End If
                                    End If
                                    ' Topic only: the single topic marker cell.
                                    If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                        If objShpMark IsNot Nothing Then
                                            objShpMark.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpMark.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            sr.TextFrame.TextRange.Text = tmpArray(2)
                                            itemCount += 1
                                        End If
                                    End If

                                    ' In each layout a marker row pastes as many cells as a plain
                                    ' row. These passes therefore use the same start offsets as on
                                    ' the overview slides, and a highlighted first row also starts
                                    ' at shape 3.
                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Then
                                        For ir = itemCount - 1 To newslide.Shapes.Count
                                            If newslide.Shapes(ir).Height > maxItemHeight Then
                                                maxItemHeight = newslide.Shapes(ir).Height
                                            End If
                                        Next ir
                                        For ir = itemCount - 1 To newslide.Shapes.Count
                                            If maxItemHeight <> newslide.Shapes(ir).Height Then
                                                newslide.Shapes(ir).Height = maxItemHeight
                                            End If
                                        Next ir
                                    End If

                                    If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Then
                                        For ir = itemCount To newslide.Shapes.Count
                                            If newslide.Shapes(ir).Height > maxItemHeight Then
                                                maxItemHeight = newslide.Shapes(ir).Height
                                            End If
                                        Next ir
                                        For ir = itemCount To newslide.Shapes.Count
                                            If maxItemHeight <> newslide.Shapes(ir).Height Then
                                                newslide.Shapes(ir).Height = maxItemHeight
                                            End If
                                        Next ir
                                    End If

                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Then
                                        For ir = itemCount To newslide.Shapes.Count
                                            If newslide.Shapes(ir).Height > maxItemHeight Then
                                                maxItemHeight = newslide.Shapes(ir).Height
                                            End If
                                        Next ir
                                        For ir = itemCount To newslide.Shapes.Count
                                            If maxItemHeight <> newslide.Shapes(ir).Height Then
                                                newslide.Shapes(ir).Height = maxItemHeight
                                            End If
                                        Next ir
                                    End If

                                    If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Then
                                        For ir = itemCount To newslide.Shapes.Count
                                            If newslide.Shapes(ir).Height > maxItemHeight Then
                                                maxItemHeight = newslide.Shapes(ir).Height
                                            End If
                                        Next ir
                                        For ir = itemCount To newslide.Shapes.Count
                                            If maxItemHeight <> newslide.Shapes(ir).Height Then
                                                newslide.Shapes(ir).Height = maxItemHeight
                                            End If
                                        Next ir
                                    End If

                                    If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Or chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Or chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                        For ir = itemCount + 1 To newslide.Shapes.Count
                                            If newslide.Shapes(ir).Height > maxItemHeight Then
                                                maxItemHeight = newslide.Shapes(ir).Height
                                            End If
                                        Next ir
                                        For ir = itemCount + 1 To newslide.Shapes.Count
                                            If maxItemHeight <> newslide.Shapes(ir).Height Then
                                                newslide.Shapes(ir).Height = maxItemHeight
                                            End If
                                        Next ir
                                    End If

                                    If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                        For ir = itemCount + 2 To newslide.Shapes.Count
                                            If newslide.Shapes(ir).Height > maxItemHeight Then
                                                maxItemHeight = newslide.Shapes(ir).Height
                                            End If
                                        Next ir
                                        For ir = itemCount + 2 To newslide.Shapes.Count
                                            If maxItemHeight <> newslide.Shapes(ir).Height Then
                                                newslide.Shapes(ir).Height = maxItemHeight
                                            End If
                                        Next ir
                                    End If
                                    ' The highlighted row advances totDistance once, after the
                                    ' layout block that matched.
                                    totDistance += sr.Height + 5.385835
                                    maxItemHeight = 0
                                Else
                                    ' Items on the same overview slide as node g, other than g
                                    ' itself, are drawn with the plain shapes. This group serves
                                    ' the four layouts with chkResponsible checked.
                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Or chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Or chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Or chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Then
                                        ' objShpTime is set only in layouts with chkTime checked.
                                        If objShpTime IsNot Nothing Then
                                            objShpTime.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            ' objShpTime.Left also positions the time cells on
                                            ' overview slides, so time cells share one Left on
                                            ' both kinds of slide.
                                            sr.Left = objShpTime.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")

                                            timeOverflow(tmpArray(0).Trim, tmpArray(1).Trim)

                                            sr.TextFrame.TextRange.Text = tempTimeStart & "-" & tempTimeEnd
                                            itemCount += 1
                                        End If
                                        ' objShpItem is set in every layout, so every
                                        ' non-highlighted row has a topic cell.
                                        If objShpItem IsNot Nothing Then
                                            objShpItem.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpItem.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            sr.TextFrame.TextRange.Text = tmpArray(2)
                                            itemCount += 1
                                        End If
                                        ' Person cell, present only when chkResponsible is
                                        ' checked.
                                        If objShpResp IsNot Nothing Then
                                            objShpResp.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpResp.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            sr.TextFrame.TextRange.Text = tmpArray(3).Trim
                                            itemCount += 1
                                        End If
                                        ' Location cell, present only when chkLocation is checked.
                                        If objShpLocId IsNot Nothing Then
                                            objShpLocId.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpLocId.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            sr.TextFrame.TextRange.Text = tmpArray(4).Trim
                                            itemCount += 1
                                        End If
                                    End If
                                    ' Plain cells for the two layouts with location but no person.
                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Or chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Then
                                        If objShpTime IsNot Nothing Then
                                            objShpTime.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpTime.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")

                                            timeOverflow(tmpArray(0).Trim, tmpArray(1).Trim)

                                            sr.TextFrame.TextRange.Text = tempTimeStart & "-" & tempTimeEnd
                                            itemCount += 1
                                        End If
                                        If objShpItem IsNot Nothing Then
                                            objShpItem.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpItem.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            sr.TextFrame.TextRange.Text = tmpArray(2)
                                            itemCount += 1
                                        End If
                                        If objShpLocId IsNot Nothing Then
                                            objShpLocId.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpLocId.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            sr.TextFrame.TextRange.Text = tmpArray(4).Trim
                                            itemCount += 1
                                        End If
                                    End If
                                    ' Plain cells for the time-only layout.
                                    If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                        If objShpTime IsNot Nothing Then
                                            objShpTime.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpTime.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")

                                            timeOverflow(tmpArray(0).Trim, tmpArray(1).Trim)

                                            sr.TextFrame.TextRange.Text = tempTimeStart & "-" & tempTimeEnd
                                            itemCount += 1
                                        End If
                                        If objShpItem IsNot Nothing Then
                                            objShpItem.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpItem.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            sr.TextFrame.TextRange.Text = tmpArray(2)
                                            itemCount += 1
                                        End If
                                    End If

                                    ' Plain cell for the topic-only layout.
                                    If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                        If objShpItem IsNot Nothing Then
                                            objShpItem.Copy()
                                            Application.DoEvents()
                                            sr = newslide.Shapes.Paste
                                            Application.DoEvents()
                                            sr.Left = objShpItem.Left
                                            sr.Top = totDistance
                                            tmpArray = Split(item.Tag, "&&&")
                                            sr.TextFrame.TextRange.Text = tmpArray(2)
                                            itemCount += 1
                                        End If
                                    End If

                                    ' In the non-highlighted branches each layout block advances
                                    ' totDistance itself. The blocks exclude each other, so every
                                    ' row moves down exactly once.
                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Then
                                        ' All-columns layout. A plain row pastes four cells, so on
                                        ' a first row both passes start at shape 3.
                                        For ir = itemCount - 1 To newslide.Shapes.Count
                                            If newslide.Shapes(ir).Height > maxItemHeight Then
                                                maxItemHeight = newslide.Shapes(ir).Height
                                            End If
                                        Next ir
                                        For ir = itemCount - 1 To newslide.Shapes.Count
                                            If maxItemHeight <> newslide.Shapes(ir).Height Then
                                                newslide.Shapes(ir).Height = maxItemHeight
                                            End If
                                        Next ir
                                        ' The row moves totDistance down by the height of its last
                                        ' pasted cell, which in this layout is the location cell,
                                        ' plus the gap.
                                        totDistance += sr.Height + 5.385835
                                        maxItemHeight = 0
                                    End If

                                    If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Then
                                        ' Time and person. Three plain cells; the person cell is
                                        ' pasted last, so its height sets the step.
                                        For ir = itemCount To newslide.Shapes.Count
                                            If newslide.Shapes(ir).Height > maxItemHeight Then
                                                maxItemHeight = newslide.Shapes(ir).Height
                                            End If
                                        Next ir
                                        For ir = itemCount To newslide.Shapes.Count
                                            If maxItemHeight <> newslide.Shapes(ir).Height Then
                                                newslide.Shapes(ir).Height = maxItemHeight
                                            End If
                                        Next ir
                                        totDistance += sr.Height + 5.385835
                                        maxItemHeight = 0
                                    End If

                                    If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Then
                                        ' Time and location. The location cell is pasted last and
                                        ' sets the step.
                                        For ir = itemCount To newslide.Shapes.Count
                                            If newslide.Shapes(ir).Height > maxItemHeight Then
                                                maxItemHeight = newslide.Shapes(ir).Height
                                            End If
                                        Next ir
                                        For ir = itemCount To newslide.Shapes.Count
                                            If maxItemHeight <> newslide.Shapes(ir).Height Then
                                                newslide.Shapes(ir).Height = maxItemHeight
                                            End If
                                        Next ir
                                        totDistance += sr.Height + 5.385835
                                        maxItemHeight = 0
                                    End If

                                    If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Then
                                        ' Location and person without time. The location cell is
                                        ' pasted last, after topic and person.
                                        For ir = itemCount To newslide.Shapes.Count
                                            If newslide.Shapes(ir).Height > maxItemHeight Then
                                                maxItemHeight = newslide.Shapes(ir).Height
                                            End If
                                        Next ir
                                        For ir = itemCount To newslide.Shapes.Count
                                            If maxItemHeight <> newslide.Shapes(ir).Height Then
                                                newslide.Shapes(ir).Height = maxItemHeight
                                            End If
                                        Next ir
                                        totDistance += sr.Height + 5.385835
                                        maxItemHeight = 0
                                    End If

                                    If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Or chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Or chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                        ' Two-cell layouts. The second cell pasted sets the step:
                                        ' person in the person-only layout, location in the
                                        ' location-only layout, and topic in the time-only layout.
                                        For ir = itemCount + 1 To newslide.Shapes.Count
                                            If newslide.Shapes(ir).Height > maxItemHeight Then
                                                maxItemHeight = newslide.Shapes(ir).Height
                                            End If
                                        Next ir
                                        For ir = itemCount + 1 To newslide.Shapes.Count
                                            If maxItemHeight <> newslide.Shapes(ir).Height Then
                                                newslide.Shapes(ir).Height = maxItemHeight
                                            End If
                                        Next ir
                                        totDistance += sr.Height + 5.385835
                                        maxItemHeight = 0
                                    End If

                                    If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                        ' Topic only. The single topic cell sets the step.
                                        For ir = itemCount + 2 To newslide.Shapes.Count
                                            If newslide.Shapes(ir).Height > maxItemHeight Then
                                                maxItemHeight = newslide.Shapes(ir).Height
                                            End If
                                        Next ir
                                        For ir = itemCount + 2 To newslide.Shapes.Count
                                            If maxItemHeight <> newslide.Shapes(ir).Height Then
                                                newslide.Shapes(ir).Height = maxItemHeight
                                            End If
                                        Next ir
                                        totDistance += sr.Height + 5.385835
                                        maxItemHeight = 0
                                    End If
                                End If

                            Else
                                ' Items on a different overview slide from node g. Node g always
                                ' compares equal with its own number, so it never lands here.
                                ' These rows use the same plain shapes as the non-highlighted rows
                                ' above.
                                If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Or chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Or chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Or chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Then
                                    If objShpTime IsNot Nothing Then
                                        objShpTime.Copy()
                                        Application.DoEvents()
                                        sr = newslide.Shapes.Paste
                                        Application.DoEvents()
                                        ' Same Left as every other time cell, so rows from other
                                        ' overview slides keep the column of the rest.
                                        sr.Left = objShpTime.Left
                                        sr.Top = totDistance
                                        tmpArray = Split(item.Tag, "&&&")

                                        timeOverflow(tmpArray(0).Trim, tmpArray(1).Trim)

                                        sr.TextFrame.TextRange.Text = tempTimeStart & "-" & tempTimeEnd
                                        itemCount += 1
                                    End If
                                    ' Topic cell, drawn untrimmed like everywhere else on the
                                    ' slides.
                                    If objShpItem IsNot Nothing Then
                                        objShpItem.Copy()
                                        Application.DoEvents()
                                        sr = newslide.Shapes.Paste
                                        Application.DoEvents()
                                        sr.Left = objShpItem.Left
                                        sr.Top = totDistance
                                        tmpArray = Split(item.Tag, "&&&")
                                        sr.TextFrame.TextRange.Text = tmpArray(2)
                                        itemCount += 1
                                    End If
                                    If objShpResp IsNot Nothing Then
                                        objShpResp.Copy()
                                        Application.DoEvents()
                                        sr = newslide.Shapes.Paste
                                        Application.DoEvents()
                                        sr.Left = objShpResp.Left
                                        sr.Top = totDistance
                                        tmpArray = Split(item.Tag, "&&&")
                                        sr.TextFrame.TextRange.Text = tmpArray(3).Trim
                                        itemCount += 1
                                    End If
                                    If objShpLocId IsNot Nothing Then
                                        objShpLocId.Copy()
                                        Application.DoEvents()
                                        sr = newslide.Shapes.Paste
                                        Application.DoEvents()
                                        sr.Left = objShpLocId.Left
                                        sr.Top = totDistance
                                        tmpArray = Split(item.Tag, "&&&")
                                        sr.TextFrame.TextRange.Text = tmpArray(4).Trim
                                        itemCount += 1
                                    End If
                                End If
                                ' Plain cells of the location-without-person layouts for items on
                                ' other overview slides.
                                If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Or chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Then
                                    If objShpTime IsNot Nothing Then
                                        objShpTime.Copy()
                                        Application.DoEvents()
                                        sr = newslide.Shapes.Paste
                                        Application.DoEvents()
                                        sr.Left = objShpTime.Left
                                        sr.Top = totDistance
                                        tmpArray = Split(item.Tag, "&&&")

                                        timeOverflow(tmpArray(0).Trim, tmpArray(1).Trim)

                                        sr.TextFrame.TextRange.Text = tempTimeStart & "-" & tempTimeEnd
                                        itemCount += 1
                                    End If
                                    If objShpItem IsNot Nothing Then
                                        objShpItem.Copy()
                                        Application.DoEvents()
                                        sr = newslide.Shapes.Paste
                                        Application.DoEvents()
                                        sr.Left = objShpItem.Left
                                        sr.Top = totDistance
                                        tmpArray = Split(item.Tag, "&&&")
                                        sr.TextFrame.TextRange.Text = tmpArray(2)
                                        itemCount += 1
                                    End If
                                    If objShpLocId IsNot Nothing Then
                                        objShpLocId.Copy()
                                        Application.DoEvents()
                                        sr = newslide.Shapes.Paste
                                        Application.DoEvents()
                                        sr.Left = objShpLocId.Left
                                        sr.Top = totDistance
                                        tmpArray = Split(item.Tag, "&&&")
                                        sr.TextFrame.TextRange.Text = tmpArray(4).Trim
                                        itemCount += 1
                                    End If
                                End If
                                ' Plain cells of the time-only layout for items on other overview
                                ' slides.
                                If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                    If objShpTime IsNot Nothing Then
                                        objShpTime.Copy()
                                        Application.DoEvents()
                                        sr = newslide.Shapes.Paste
                                        Application.DoEvents()
                                        sr.Left = objShpTime.Left
                                        sr.Top = totDistance
                                        tmpArray = Split(item.Tag, "&&&")

                                        timeOverflow(tmpArray(0).Trim, tmpArray(1).Trim)

                                        sr.TextFrame.TextRange.Text = tempTimeStart & "-" & tempTimeEnd
                                        itemCount += 1
                                    End If
                                    If objShpItem IsNot Nothing Then
                                        objShpItem.Copy()
                                        Application.DoEvents()
                                        sr = newslide.Shapes.Paste
                                        Application.DoEvents()
                                        sr.Left = objShpItem.Left
                                        sr.Top = totDistance
                                        tmpArray = Split(item.Tag, "&&&")
                                        sr.TextFrame.TextRange.Text = tmpArray(2)
                                        itemCount += 1
                                    End If
                                End If

                                ' Plain cell of the topic-only layout for items on other overview
                                ' slides.
                                If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                    If objShpItem IsNot Nothing Then
                                        objShpItem.Copy()
                                        Application.DoEvents()
                                        sr = newslide.Shapes.Paste
                                        Application.DoEvents()
                                        sr.Left = objShpItem.Left
                                        sr.Top = totDistance
                                        tmpArray = Split(item.Tag, "&&&")
                                        sr.TextFrame.TextRange.Text = tmpArray(2)
                                        itemCount += 1
                                    End If
                                End If

                                ' Row heights and spacing here follow the same rules as the
                                ' non-highlighted branch above, with one block per layout.
                                If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Then
                                    For ir = itemCount - 1 To newslide.Shapes.Count
                                        If newslide.Shapes(ir).Height > maxItemHeight Then
                                            maxItemHeight = newslide.Shapes(ir).Height
                                        End If
                                    Next ir
                                    For ir = itemCount - 1 To newslide.Shapes.Count
                                        If maxItemHeight <> newslide.Shapes(ir).Height Then
                                            newslide.Shapes(ir).Height = maxItemHeight
                                        End If
                                    Next ir
                                    ' For example, with a last cell of height 18, totDistance
                                    ' rises by 23.385835 before the next item.
                                    totDistance += sr.Height + 5.385835
                                    maxItemHeight = 0
                                End If

                                If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Then
                                    For ir = itemCount To newslide.Shapes.Count
                                        If newslide.Shapes(ir).Height > maxItemHeight Then
                                            maxItemHeight = newslide.Shapes(ir).Height
                                        End If
                                    Next ir
                                    For ir = itemCount To newslide.Shapes.Count
                                        If maxItemHeight <> newslide.Shapes(ir).Height Then
                                            newslide.Shapes(ir).Height = maxItemHeight
                                        End If
                                    Next ir
                                    ' Time and person: the person cell pasted last sets the step.
                                    totDistance += sr.Height + 5.385835
                                    maxItemHeight = 0
                                End If

                                If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Then
                                    For ir = itemCount To newslide.Shapes.Count
                                        If newslide.Shapes(ir).Height > maxItemHeight Then
                                            maxItemHeight = newslide.Shapes(ir).Height
                                        End If
                                    Next ir
                                    For ir = itemCount To newslide.Shapes.Count
                                        If maxItemHeight <> newslide.Shapes(ir).Height Then
                                            newslide.Shapes(ir).Height = maxItemHeight
                                        End If
                                    Next ir
                                    ' Time and location: the location cell pasted last sets the
                                    ' step.
                                    totDistance += sr.Height + 5.385835
                                    maxItemHeight = 0
                                End If

                                If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Then
                                    For ir = itemCount To newslide.Shapes.Count
                                        If newslide.Shapes(ir).Height > maxItemHeight Then
                                            maxItemHeight = newslide.Shapes(ir).Height
                                        End If
                                    Next ir
                                    For ir = itemCount To newslide.Shapes.Count
                                        If maxItemHeight <> newslide.Shapes(ir).Height Then
                                            newslide.Shapes(ir).Height = maxItemHeight
                                        End If
                                    Next ir
                                    ' Location and person without time: the location cell sets the
                                    ' step.
                                    totDistance += sr.Height + 5.385835
                                    maxItemHeight = 0
                                End If

                                If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True Or chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False Or chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                    For ir = itemCount + 1 To newslide.Shapes.Count
                                        If newslide.Shapes(ir).Height > maxItemHeight Then
                                            maxItemHeight = newslide.Shapes(ir).Height
                                        End If
                                    Next ir
                                    For ir = itemCount + 1 To newslide.Shapes.Count
                                        If maxItemHeight <> newslide.Shapes(ir).Height Then
                                            newslide.Shapes(ir).Height = maxItemHeight
                                        End If
                                    Next ir
                                    ' Two-cell layouts: the second pasted cell sets the step.
                                    totDistance += sr.Height + 5.385835
                                    maxItemHeight = 0
                                End If

                                If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then
                                    For ir = itemCount + 2 To newslide.Shapes.Count
                                        If newslide.Shapes(ir).Height > maxItemHeight Then
                                            maxItemHeight = newslide.Shapes(ir).Height
                                        End If
                                    Next ir
                                    For ir = itemCount + 2 To newslide.Shapes.Count
                                        If maxItemHeight <> newslide.Shapes(ir).Height Then
                                            newslide.Shapes(ir).Height = maxItemHeight
                                        End If
                                    Next ir
                                    ' After the last listed item, the next topic slide resets
                                    ' totDistance to the body Top, so the final advance on a slide
                                    ' is not carried over.
                                    totDistance += sr.Height + 5.385835
                                    maxItemHeight = 0
                                End If
                            End If

                        Next

                    Next

                Next

            End If


            ActPres = Globals.ThisAddIn.Application.ActivePresentation
            ' Reached only when every step above succeeded. After an exception the slides inserted
            ' so far stay in the active presentation and this XML is not written.
            writeAgendaCustomXml()

        Catch ex As Exception
            ' The log write has its own Try so that a logging failure cannot leave the Catch. The
            ' exception is not rethrown, so callers cannot tell that the run failed.
            Try
                ' GetCurrentMethod().Name yields createAgendaSlides, so each log entry names this
                ' method together with the exception message and stack trace.
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch expLog As Exception
            End Try
        Finally
            ' thisPres is still Nothing when Open itself failed.
            If thisPres IsNot Nothing Then
                ' Closing here releases the template whether or not the run succeeded; no shape
                ' reference taken from it is used after this.
                thisPres.Close()
            End If
            ' The form closes after every run, successful or not.
            Close()
        End Try


    End Sub

#End Region

End Class

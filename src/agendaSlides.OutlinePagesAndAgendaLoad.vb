' Supports an agenda form in a PowerPoint add-in. It loads an agenda from an XML schedule file
' into the form's controls and TreeView2, and converts TreeView1 outline nodes between their
' display text and their Tag. It also lays out chapter and subchapter shapes on a temporary slide
' to work out which outline slide each chapter belongs on, and writes page numbers into tagged
' shapes. Outline node Tags hold "&&&"-separated fields: the first is the display text, and
' calculateOutlineSlide rewrites the Tag with a third field holding the outline slide index.
' calculateOutlineSlide shares the form's mSlidePosition field with the code that inserts outline
' slides, and returns it to its entry value.
Imports Microsoft.Office.Core
Imports System.Xml
Imports Microsoft.Office.Interop.PowerPoint
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the visible text from the first "&amp;&amp;&amp;" field of the Tag, so any further
    ''' fields such as the slide index never show in the tree.
    ''' </summary>
    Public Sub writeOutlineNodeText(ByVal ndItem As TreeNode)
        Dim outlineSplitString() As String
        Dim outlineTagString As String
        outlineSplitString = Split(ndItem.Tag, "&&&")
        outlineTagString = outlineSplitString(0)

        ndItem.Text = outlineTagString
        ' With numbering on, top-level nodes get a two-space prefix, and all chapter nodes are
        ' renumbered. Numbering is stripped from every node before it is reapplied, so repeated
        ' calls do not stack numbers.
        If Me.chkNumbering.Checked Then
            If ndItem.Level = 0 And Me.chkNumbering.Checked Then
                ndItem.Text = "  " + ndItem.Text
            End If

            'denumeriert alle Node-Elemente 
            denumberAllChapterNodes()
            'numeriert alle Node-Elemente 
            numberAllChapterNodes()


        End If


    End Sub

    ''' <summary>
    ''' Inverse of writeOutlineNodeText. It stores the visible text back into the Tag as a single
    ''' field, which drops any "&amp;&amp;&amp;" fields the Tag held before.
    ''' </summary>
    Public Sub writeOutlineNodeTag(ByVal ndItem As TreeNode)

        Dim outlineTagString As String

        ' Substring(2) removes the two characters that writeOutlineNodeText puts in front of
        ' top-level text when numbering is on. Text shorter than two characters makes Substring
        ' throw.
        If Me.chkNumbering.Checked And ndItem.Level = 0 Then
            outlineTagString = ndItem.Text.Substring(2)
        Else
            outlineTagString = ndItem.Text
        End If

        ndItem.Tag = outlineTagString

    End Sub
    ''' <summary>
    ''' Measures the outline layout by pasting real template shapes onto a temporary slide and
    ''' stacking them downward from the body shape's top. When a chapter would run past the body's
    ''' bottom edge, the running slide counter is increased. The resulting outline slide index is
    ''' stored as the third "&amp;&amp;&amp;" field of each chapter node's Tag, and the temporary
    ''' slide is deleted at the end.
    ''' </summary>
    Private Sub calculateOutlineSlide()
        Dim ws As Single

        Dim chapterNode As TreeNode
        Dim subChapterNode As TreeNode
        Dim elemSplit() As String
        Dim chapterHeight As Single


        Dim myShapeCopyRange As ShapeRange
        Dim agendaPresentation As PowerPoint.Presentation = Nothing
        ' Opens the agenda template read-only, without a window, so its prototype shapes can be
        ' copied and its slides inserted.
        agendaPresentation = Globals.ThisAddIn.Application.Presentations.Open(Globals.ThisAddIn.myHelpers.getApplicationPath() + My.Resources.agendaLibraryPath + "\" & My.Resources.agendaTemplateName, MsoTriState.msoTrue, MsoTriState.msoFalse, MsoTriState.msoFalse)
        Dim chapterShape As Shape = Nothing
        Dim subChapterShape As Shape = Nothing
        Dim myBodyShape As Shape
        Dim lBodySlideItd As Integer
        Dim itemNumber As Integer
        Dim space As Single
        Dim number As Single
        Dim ende As Single
        Dim bolChapter As Boolean
        Dim bolLoose As Boolean
        Dim loosePart As Single


        ' Exactly one of the four checkbox combinations below matches, so the chapter and
        ' subchapter prototypes come from the template slide for that numbering and page-number
        ' style.
        If Me.chkNumbering.Checked Then
            chapterShape = getShapeByNameTag(agendaPresentation.Slides.Item(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineAktivItemNameTagValue)
            subChapterShape = getShapeByNameTag(agendaPresentation.Slides.Item(My.Settings.outlineNumberingChapterObjectsSlideNumber), My.Settings.outlineAktivSubItemNameTagValue)
        End If

        If Not Me.chkNumbering.Checked And Not Me.chkPagesNumber.Checked Then
            chapterShape = getShapeByNameTag(agendaPresentation.Slides.Item(My.Settings.outlineChapterObjectsSlideNumber), My.Settings.outlineAktivItemNameTagValue)
            subChapterShape = getShapeByNameTag(agendaPresentation.Slides.Item(My.Settings.outlineChapterObjectsSlideNumber), My.Settings.outlineAktivSubItemNameTagValue)
        End If

        If Me.chkNumbering.Checked And Me.chkPagesNumber.Checked Then
            chapterShape = getShapeByNameTag(agendaPresentation.Slides.Item(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineAktivItemNameTagValue)
            subChapterShape = getShapeByNameTag(agendaPresentation.Slides.Item(My.Settings.outlineNumberingChapterPagenumberObjectsSlideNumber), My.Settings.outlineAktivSubItemNameTagValue)
        End If

        If Not Me.chkNumbering.Checked And Me.chkPagesNumber.Checked Then
            chapterShape = getShapeByNameTag(agendaPresentation.Slides.Item(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineAktivItemNameTagValue)
            subChapterShape = getShapeByNameTag(agendaPresentation.Slides.Item(My.Settings.outlineChapterPageNumberObjectsSlideNumber), My.Settings.outlineAktivSubItemNameTagValue)
        End If


        ' Inserts the template's temp slide after position mSlidePosition. The increment then
        ' makes mSlidePosition point at the inserted slide, and it is undone after the slide is
        ' deleted.
        Globals.ThisAddIn.Application.ActivePresentation.Slides.InsertFromFile(agendaPresentation.FullName, mSlidePosition, My.Settings.outlineTempSlideNumber, My.Settings.outlineTempSlideNumber)
        mSlidePosition = mSlidePosition + 1




        Dim myAgendaSlide As Slide = Globals.ThisAddIn.Application.ActivePresentation.Slides(mSlidePosition)

        ' The body shape of the template's body slide gives the usable vertical band. Its Top is
        ' where ws starts, and Top plus Height is the limit that each chapter's end position is
        ' checked against.
        myBodyShape = getShapeByNameTag(agendaPresentation.Slides.Item(My.Settings.bodySlideNumber), My.Settings.bodyNameTagValue)
        lBodySlideItd = myAgendaSlide.SlideID

        ws = myBodyShape.Top


        ' ws is the running top position for the next pasted shape. itemNumber is the outline
        ' slide that chapters are currently being assigned to, starting at 1.
        itemNumber = 1
        space = 0
        number = 0
        ende = myBodyShape.Top + myBodyShape.Height
        bolChapter = False
        bolLoose = False
        loosePart = myBodyShape.Top
        For Each chapterNode In TreeView1.Nodes
            chapterHeight = 0

            If Not chapterShape Is Nothing Then
                ' DoEvents gives the message loop a turn between the clipboard copy and the paste
                ' that reads it.
                chapterShape.Copy()
                System.Windows.Forms.Application.DoEvents()
            End If

            myShapeCopyRange = myAgendaSlide.Shapes.Paste
            System.Windows.Forms.Application.DoEvents()
            myShapeCopyRange.Left = chapterShape.Left
            myShapeCopyRange.Top = ws
            elemSplit = Split(chapterNode.Tag, "&&&")
            myShapeCopyRange.TextFrame.TextRange.Text = elemSplit(0)
            ' loosePart keeps the chapter shape's height so it can be reused if this chapter has
            ' to start over on a new slide.
            loosePart = myShapeCopyRange.Height

            For Each subChapterNode In chapterNode.Nodes

                If Not subChapterShape Is Nothing Then
                    subChapterShape.Copy()
                End If
                myShapeCopyRange = myAgendaSlide.Shapes.Paste
                myShapeCopyRange.Left = subChapterShape.Left
                ' Only before the first subchapter is ws moved below the chapter heading, plus the
                ' after-chapter and before-subchapter spacing. Later subchapters follow from the
                ' advance made by the previous one.
                If subChapterNode.Index = 0 Then
                    ws = ws + myShapeCopyRange.Height + My.Settings.spaceAfterChapter * 28.3465
                    ws = ws + My.Settings.spaceBeforeSubChapter * 28.3465
                End If
                myShapeCopyRange.Top = ws
                elemSplit = Split(subChapterNode.Tag, "&&&")
                myShapeCopyRange.TextFrame.TextRange.Text = elemSplit(0)
                ws = ws + myShapeCopyRange.Height + My.Settings.spaceAfterSubChapter * 28.3465
                bolChapter = True
                ' chapterHeight sums only the subchapter heights and their after-spacing. It is
                ' used to rebuild ws when the chapter moves to a new slide.
                chapterHeight = chapterHeight + (myShapeCopyRange.Height + My.Settings.spaceAfterSubChapter * 28.3465)


            Next
            ' A chapter with subchapters has already been passed, so only the before-chapter gap
            ' is added. A chapter with none is advanced by its own height and its after-chapter
            ' spacing.
            If bolChapter Then
                ws = ws + My.Settings.spaceBefeoreChapter * 28.3465
                bolChapter = False

            Else
                ws = ws + myShapeCopyRange.Height + My.Settings.spaceAfterChapter * 28.3465
            End If
            'prüft ob eine hinreichend große Lücke existiert
            If ws < myBodyShape.Top + myBodyShape.Height Then

                'existiert eine hinreichend große Lücke
                'alle Items auf eine Slide einfügen
                elemSplit = Split(chapterNode.Tag, "&&&")
                ' Rewriting the Tag keeps fields 0 and 1 and sets field 2 to the slide index, so a
                ' Tag with fewer than two fields throws here.
                chapterNode.Tag = elemSplit(0) & "&&&" & elemSplit(1) & "&&&" & itemNumber
            Else

                'es existiert keine hinreichend große Lücke
                'ein neuer Slide wird einfügt und das item wird auf den neu eingefügten Slide eingetragen


                itemNumber = itemNumber + 1
                ' Example: with body Top 100 and Height 300 the limit is 400. A chapter whose
                ' stacking ends at ws 420 moves to itemNumber 2, and ws restarts at 100 plus the
                ' chapter height, the before-chapter spacing and its subchapter heights.
                elemSplit = Split(chapterNode.Tag, "&&&")
                chapterNode.Tag = elemSplit(0) & "&&&" & elemSplit(1) & "&&&" & itemNumber
                myShapeCopyRange.Top = myBodyShape.Top
                ws = myBodyShape.Top + loosePart + My.Settings.spaceBefeoreChapter * 28.3465 + chapterHeight
            End If

        Next
        ' The temporary slide only served for measuring. Deleting it and decrementing
        ' mSlidePosition leave the active presentation as it was.
        myAgendaSlide.Delete()
        mSlidePosition = mSlidePosition - 1
        agendaPresentation.Close()

    End Sub

    ''' <summary>
    ''' Writes page numbers into shapes that carry a "PageNumber" tag value on the slides listed in
    ''' the outline custom XML part. ElemArray is read from index 1 upward and each written number
    ''' is the stored value plus one.
    ''' </summary>
    Private Sub writeSlidePageNumber(ByRef ElemArray() As Long)
        Dim myPresentation As PowerPoint.Presentation = Globals.ThisAddIn.Application.ActivePresentation
        Dim myXMLPart As Microsoft.Office.Core.CustomXMLPart
        Dim myShape As Shape
        Dim lFirstBodySlideItd As Integer = 1
        Dim lAgendaSlideStart As Integer = 1
        Dim myBodySlide As PowerPoint.Slide = Nothing
        Dim myItemNodes() As Integer
        Dim myItemCount As Integer()
        Dim myXMLPartLoop As Microsoft.Office.Core.CustomXMLPart
        Dim lCounter As Integer
        Dim myPageCounterCheck As Integer
        Dim myChapterItemPath As Microsoft.Office.Core.CustomXMLNodes
        Dim myChapterItemPathLoop As Microsoft.Office.Core.CustomXMLNodes
        Dim myChapterSubItemPathLoop As Microsoft.Office.Core.CustomXMLNodes
        Dim lItemCount As Integer
        Dim lPageNumberLoop As Integer
        Dim lSlideLoop As Integer
        Dim lNodeLoop As Integer
        Dim lTagLoop As Integer
        Dim larraEnd As Integer

        lCounter = 1
        For Each myXMLPartLoop In myPresentation.CustomXMLParts

            ' Only parts in the outline namespace are processed, and the "qs" prefix is registered
            ' so the XPath queries below resolve.
            If myXMLPartLoop.NamespaceURI = My.Settings.outlineNamespaceUrn Then
                myXMLPart = myPresentation.CustomXMLParts(My.Settings.outlineNamespaceUrn)
                myXMLPart.NamespaceManager.AddNamespace("qs", My.Settings.outlineNamespaceUrn)

                myChapterItemPath = myXMLPart.SelectNodes("*/qs:slides/qs:slide")

                ' The arrays are sized Count+1 and filled from index 1, matching the 1-based
                ' CustomXMLNodes indexing, so index 0 is never used.
                ReDim myItemNodes(myChapterItemPath.Count)
                ReDim myItemCount(myChapterItemPath.Count)


                'zur Ermittelung wie viele Items und SubItems existieren
                For lNodeLoop = lAgendaSlideStart To myChapterItemPath.Count
                    ' For each outline slide, myItemNodes counts items plus all their subChapter
                    ' nodes. myItemCount counts items plus (subChapter count - 1) for each item
                    ' that has subChapters. Example: 2 items, the first with 3 subchapters, give
                    ' myItemNodes 5 and myItemCount 4.
                    myChapterItemPathLoop = myChapterItemPath.Item(lNodeLoop).SelectNodes("qs:items/qs:item")
                    myItemNodes(lNodeLoop) = myChapterItemPath.Item(lNodeLoop).SelectNodes("qs:items/qs:item").Count
                    myItemCount(lNodeLoop) = myChapterItemPath.Item(lNodeLoop).SelectNodes("qs:items/qs:item").Count

                    If myItemNodes(lNodeLoop) > 0 Then
                        For lItemCount = 1 To myChapterItemPathLoop.Count
                            myChapterSubItemPathLoop = myChapterItemPathLoop.Item(lItemCount).SelectNodes("qs:subChapter")
                            If myChapterSubItemPathLoop.Count > 0 Then
                                myItemNodes(lNodeLoop) = myItemNodes(lNodeLoop) + myChapterSubItemPathLoop.Count
                                myItemCount(lNodeLoop) = myItemCount(lNodeLoop) + myChapterSubItemPathLoop.Count - 1


                            End If

                        Next
                    End If


                Next

                ' First pass: slides that list items get consecutive ElemArray entries. lCounter
                ' carries on across slides, so the numbers follow document order of the tagged
                ' shapes.
                lCounter = 1

                'Loop für die Anzahl der Items auf diesem Slide
                For lNodeLoop = lAgendaSlideStart To myChapterItemPath.Count
                    If myItemNodes(lNodeLoop) > 0 Then


                        For lSlideLoop = lFirstBodySlideItd To myPresentation.Slides.Count
                            ' The slide node's first attribute is matched against SlideID. CInt
                            ' throws if that attribute is not numeric.
                            If CInt(myChapterItemPath.Item(lNodeLoop).Attributes.Item(1).Text) = myPresentation.Slides(lSlideLoop).SlideID Then

                                myBodySlide = Globals.ThisAddIn.Application.ActivePresentation.Slides.FindBySlideID(myPresentation.Slides(lSlideLoop).SlideID)


                                For Each myShape In myBodySlide.Shapes

                                    'Loop für die Anzahl der PageNumber Tags
                                    For lTagLoop = 1 To myShape.Tags.Count
                                        If myShape.Tags.Value(lTagLoop) Like "*PageNumber*" Then


                                            ' The Long plus one is written into the text as a
                                            ' string. Every tag whose value contains "PageNumber"
                                            ' consumes one entry, so a shape with two matching
                                            ' tags uses two entries.
                                            myShape.TextFrame.TextRange.Text = ElemArray(lCounter) + 1
                                            lCounter = lCounter + 1

                                        End If
                                    Next
                                Next
                            End If
                        Next
                    End If
                Next

                ' Second pass: slides whose node lists no items are numbered by reusing the
                ' entries of the current item group. myPageCounterCheck selects that group.
                lPageNumberLoop = 1
                lCounter = 1
                myPageCounterCheck = 1

                'Rechnet wie viele PageNumbers auf einen Slide passen und berechnet die PageNumber
                ' der Slides die weiter gehen

                For lNodeLoop = lAgendaSlideStart To myChapterItemPath.Count
                    If myItemNodes(lNodeLoop) = 0 Then

                        For lSlideLoop = lFirstBodySlideItd To myPresentation.Slides.Count
                            If CInt(myChapterItemPath.Item(lNodeLoop).Attributes.Item(1).Text) = myPresentation.Slides(lSlideLoop).SlideID Then

                                myBodySlide = Globals.ThisAddIn.Application.ActivePresentation.Slides.FindBySlideID(myPresentation.Slides(lSlideLoop).SlideID)
                                For Each myShape In myBodySlide.Shapes

                                    'Loop für die Anzahl der PageNumber Tags
                                    For lTagLoop = 1 To myShape.Tags.Count

                                        If myShape.Tags.Value(lTagLoop) Like "*PageNumber*" Then
                                            myShape.TextFrame.TextRange.Text = ElemArray(lCounter) + 1
                                            lCounter = lCounter + 1
                                            lPageNumberLoop = lPageNumberLoop + 1
                                        End If
                                    Next

                                Next


                                ' Once more tags have been written than myItemNodes times
                                ' myItemCount for the current group, numbering moves on to the
                                ' next group's entries. Otherwise lCounter restarts at the group's
                                ' first entry: 1 for the first group, else one past the previous
                                ' group's myItemNodes. Example: group counts 5 and 4 give 20, so a
                                ' three-tag slide leaves lPageNumberLoop at 4 and the next slide
                                ' restarts at ElemArray(1). lPageNumberLoop is not reset on
                                ' restart, so it keeps growing toward that limit.
                                If lPageNumberLoop > (myItemNodes(myPageCounterCheck) * myItemCount(myPageCounterCheck)) Then

                                    lCounter = myItemNodes(myPageCounterCheck) + 1
                                    myPageCounterCheck = myPageCounterCheck + 1
                                    lPageNumberLoop = 1
                                Else
                                    larraEnd = myPageCounterCheck

                                    If larraEnd = 1 Then
                                        lCounter = 1
                                    Else
                                        lCounter = myItemNodes(myPageCounterCheck - 1) + 1
                                    End If

                                End If
                            End If

                        Next
                    End If
                Next

            End If


        Next

    End Sub

    ''' <summary>
    ''' Loads the bundled sample agenda. Any exception, including the one loadBasisAgenda rethrows,
    ''' is swallowed here without a message, and focus always returns to TreeView2.
    ''' </summary>
    Private Sub btnNewAgenda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewAgenda.Click
        Try

            loadBasisAgenda(Globals.ThisAddIn.myHelpers.getApplicationPath() + My.Resources.agendaLibraryPath + "\" & My.Resources.agendaSampleFile)
        Catch ex As Exception


        Finally
            Me.TreeView2.Focus()
        End Try
    End Sub

    Private Sub btnLoadAgenda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoadAgenda.Click
        Try
            Dim agendaPath As String


            Try
                ' An empty directory setting falls back to My Documents.
                agendaPath = My.Settings.agendaDirectory
                If agendaPath = "" Then
                    agendaPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                End If

                OpenFileDialog1.Filter = "Agenda (*.schedule)|*.schedule"
                OpenFileDialog1.InitialDirectory = agendaPath
                OpenFileDialog1.Multiselect = False
                ' FileName is cleared first, so after a cancelled dialog it stays empty and the
                ' non-empty check skips loading.
                OpenFileDialog1.FileName = ""

                OpenFileDialog1.ShowDialog()

                agendaPath = OpenFileDialog1.FileName

                If agendaPath > "" Then
                    loadBasisAgenda(agendaPath)

                    ' The update button is disabled after a successful load. It is skipped when
                    ' loadBasisAgenda throws, because control jumps to the Catch.
                    btnUpdateAgenda.Enabled = False
                End If

            Catch ex As Exception
                ' The error is shown first and then logged. A failure while logging is ignored so
                ' it cannot replace the original error.
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.ProductName)
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
                Catch myException As Exception

                End Try

            End Try

        Finally
            Me.TreeView2.Focus()
        End Try


    End Sub

    ''' <summary>
    ''' Reads an agenda XML file into the settings controls and rebuilds TreeView2 with one node per
    ''' agenda item. A missing element yields Nothing and throws on InnerText. Every error is logged
    ''' and rethrown, so callers decide how to report it.
    ''' </summary>
    Private Sub loadBasisAgenda(ByVal fileName As String)


        Dim itemsXmlDoc As New XmlDocument
        Dim xmlNameSpace As XmlNamespaceManager
        Dim etageNodes As XmlNodeList
        Dim etageNode As XmlNode
        Dim TitleAgendaNode As XmlNode
        Dim mAgendaSplit() As String
        Dim lSecondly As Integer
        Dim mStart As Integer = 0

        Dim etageTreeNode As TreeNode
        Try


            itemsXmlDoc.Load(fileName)

            ' The tree is cleared only after the file has loaded, so a file that fails to load
            ' leaves the old nodes in place.
            TreeView2.Nodes.Clear()


            xmlNameSpace = New XmlNamespaceManager(itemsXmlDoc.NameTable)
            xmlNameSpace.AddNamespace("qs", My.Settings.agendaNamespaceUrn)


            ' The InnerText strings are converted to Boolean implicitly, so values other than
            ' Boolean text throw. Time formats other than "24h", "12h" or "duration" leave the
            ' radio buttons unchanged.
            Me.chkTime.Checked = itemsXmlDoc.SelectSingleNode("*/qs:settings/qs:timeVisible", xmlNameSpace).InnerText
            If itemsXmlDoc.SelectSingleNode("*/qs:settings/qs:timeFormat", xmlNameSpace).InnerText = "24h" Then Me.rdo24h.Checked = True
            If itemsXmlDoc.SelectSingleNode("*/qs:settings/qs:timeFormat", xmlNameSpace).InnerText = "12h" Then Me.rdo12h.Checked = True
            If itemsXmlDoc.SelectSingleNode("*/qs:settings/qs:timeFormat", xmlNameSpace).InnerText = "duration" Then Me.rdoDuration.Checked = True

            Me.chkResponsible.Checked = itemsXmlDoc.SelectSingleNode("*/qs:settings/qs:personVisible", xmlNameSpace).InnerText
            Me.chkLocation.Checked = itemsXmlDoc.SelectSingleNode("*/qs:settings/qs:locationVisible", xmlNameSpace).InnerText
            Me.chkTopicsAgenda.Checked = itemsXmlDoc.SelectSingleNode("*/qs:settings/qs:topicsVisible", xmlNameSpace).InnerText
            txtStart.Text = itemsXmlDoc.SelectSingleNode("*/qs:settings/qs:startTime", xmlNameSpace).InnerText
            txtEnd.Text = itemsXmlDoc.SelectSingleNode("*/qs:settings/qs:endTime", xmlNameSpace).InnerText

            txtDuration.Text = itemsXmlDoc.SelectSingleNode("*/qs:settings/qs:duration", xmlNameSpace).InnerText

            ' "hh:mm" is converted to minutes, e.g. "09:30" gives 9*60+30 = 570. Duration is
            ' converted the same way, "01:15" giving 75. A value outside the NumericUpDown range
            ' throws on assignment.
            mAgendaSplit = Split(txtStart.Text, ":")
            mStart = (CInt(mAgendaSplit(0)) * 60) + CInt(mAgendaSplit(1))
            nudStart.Value = mStart

            mAgendaSplit = Split(txtDuration.Text, ":")
            lSecondly = (CInt(mAgendaSplit(0)) * 60) + CInt(mAgendaSplit(1))


            nudDuration.Value = lSecondly


            TitleAgendaNode = itemsXmlDoc.SelectSingleNode("*/qs:title", xmlNameSpace)
            txtTitleAgenda.Text = TitleAgendaNode.InnerText
            etageNodes = itemsXmlDoc.SelectNodes("*/qs:items/qs:item", xmlNameSpace)

            For Each etageNode In etageNodes

                ' Each node text is start - end, with the end time padded to 10 characters, then
                ' "<topic", then "<person", then the location right-aligned in 20 characters. The
                ' PadRight calls apply to the ">" literals alone, so ">" is followed by 99 and
                ' then 9 spaces.
                etageTreeNode = TreeView2.Nodes.Add(etageNode.SelectSingleNode("qs:startTime", xmlNameSpace).InnerText + " - " + etageNode.SelectSingleNode("qs:endTime", xmlNameSpace).InnerText.PadRight(10, " "c) + "<" + etageNode.SelectSingleNode("qs:thema", xmlNameSpace).InnerText + ">".PadRight(100, " "c) + "<" + etageNode.SelectSingleNode("qs:person", xmlNameSpace).InnerText + ">".PadRight(10, " "c) + etageNode.SelectSingleNode("qs:location", xmlNameSpace).InnerText.PadLeft(20, " "c))
            Next

            TreeView2.ExpandAll()

            ' The Tag is written from this raw node text before writeAgendaNodeText reformats the
            ' visible text using the loaded visibility flags.
            For Each etageTreeNode In TreeView2.Nodes

                writeAgendaNodeTag(etageTreeNode)
                writeAgendaNodeText(etageTreeNode, chkTime.Checked, chkResponsible.Checked, chkLocation.Checked)
            Next
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch myException As Exception

            End Try
            ' Rethrowing keeps the original stack trace after the error has been logged.
            Throw
        End Try
    End Sub
End Class

' Measures how the agenda rows in TreeView2 would flow across agenda slides, and rebuilds the
' agenda from the slide list stored in the presentation. calculateAgendaSlide opens the agenda
' template read-only and without a window. For each tree node it pastes copies of the template's
' name-tagged row shapes onto a temporary slide, then appends to the node's Tag the number of the
' slide group the row falls into. The temporary slide is then deleted and mSlidePosition is
' restored. btnUpdateAgenda_Click reads the slide IDs recorded in the agenda custom XML part,
' deletes every listed slide except the first, removes the part and passes the kept ID to
' updateAgendaSlide; the form is closed in the Finally block.
Imports Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Office.Core
Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calculates the topic lines that have to been put into the next agenda slide
    ''' </summary>
    Private Sub calculateAgendaSlide()
        ' itemTop is where the next row is pasted: it starts at the body shape's top and moves
        ' down by each row's height plus a fixed gap; bTop keeps the last row height for when a
        ' new group starts.
        Dim nextTop As Single, itemTop As Single, nextPosTop As Single, bTop As Single
        ' LineCounter is the group number appended to each node's Tag; it starts at 1 and grows by
        ' one each time a row overflows the body area.
        Dim LineCounter As Integer, i As Integer

        Dim myTemplStrPresentation As Presentation = Nothing
        ' The template is opened read-only, not as untitled and without a window; it is closed at
        ' the end of the method after the temporary slide is removed.
        myTemplStrPresentation = Globals.ThisAddIn.Application.Presentations.Open _
        (Globals.ThisAddIn.myHelpers.getApplicationPath() & My.Resources.agendaLibraryPath & "\" & My.Resources.agendaTemplateName, MsoTriState.msoTrue, MsoTriState.msoFalse, MsoTriState.msoFalse)
        'Get the two nametag shapes for agenda clock, topic, responsible, location list slide
        Dim agendaTopicItemShape As Shape = Nothing
        Dim agendaTopicItemShape2 As Shape = Nothing
        Dim agendaLocationItemShape As Shape = Nothing
        Dim agendaLocationItemShape2 As Shape = Nothing
        Dim agendaResponsibleItemShape As Shape = Nothing
        Dim agendaResponsibleItemShape2 As Shape = Nothing
        Dim agendaTimeItemShape As Shape = Nothing
        Dim agendaTimeItemShape2 As Shape = Nothing

        ' The topic shape is fetched whatever the checkboxes say, so every row gets a topic cell;
        ' the time, location and responsible shapes stay Nothing unless their checkbox is ticked,
        ' and the Nothing checks in the loop depend on that.
        agendaTopicItemShape = Me.getShapeByNameTag(myTemplStrPresentation.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemNameTagValue)
        agendaTopicItemShape2 = Me.getShapeByNameTag(myTemplStrPresentation.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemMarkerNameTagValue)
        If chkTime.Checked = True Then
            agendaTimeItemShape = Me.getShapeByNameTag(myTemplStrPresentation.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemTimeNameTagValue)
            agendaTimeItemShape2 = Me.getShapeByNameTag(myTemplStrPresentation.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemTimeMarkerNameTagValue)
        End If
        If chkLocation.Checked = True Then
            agendaLocationItemShape = Me.getShapeByNameTag(myTemplStrPresentation.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemLocationNameTagValue)
            agendaLocationItemShape2 = Me.getShapeByNameTag(myTemplStrPresentation.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemLocationMarkerNameTagValue)
        End If
        If chkResponsible.Checked = True Then
            agendaResponsibleItemShape = Me.getShapeByNameTag(myTemplStrPresentation.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemResponsibleNameTagValue)
            agendaResponsibleItemShape2 = Me.getShapeByNameTag(myTemplStrPresentation.Slides(My.Settings.agendaClockThemaResponsibleLocationSlideNumber), My.Settings.agendaItemResponsibleMarkerNameTagValue)
        End If

        'Copy the first slide from template to active presentation. 
        'At first start copy it to the position of last slide

        'Copy an agenda Slide from template to the temp slide number
        Globals.ThisAddIn.Application.ActivePresentation.Slides.InsertFromFile _
                  (myTemplStrPresentation.FullName, mSlidePosition, My.Settings.outlineTempSlideNumber, My.Settings.outlineTempSlideNumber)
        ' InsertFromFile places the template slide after index mSlidePosition, so after this
        ' increment mSlidePosition is the new slide's index; the decrement after the temporary
        ' slide is deleted undoes it.
        mSlidePosition = mSlidePosition + 1

        'Activate the temporary agenda slide
        Dim slide1 As Slide = Globals.ThisAddIn.Application.ActivePresentation.Slides(mSlidePosition)
        Dim templateAgendaBodyShape As Shape
        ' The template's body shape defines the vertical band that rows must fit into: its Top is
        ' where each group starts, and Top plus Height is the limit that forces a new group.
        templateAgendaBodyShape = Me.getShapeByNameTag(myTemplStrPresentation.Slides(My.Settings.bodySlideNumber), My.Settings.bodyNameTagValue)

        Dim agendaSlideId As Integer
        Dim newAgendaItemShapeRange As ShapeRange
        Dim newAgendaItemTopicShapeHeight As Integer
        Dim lineColumCounter As Integer
        Dim shapeCounter As Integer
        Dim splitTagArray As String()
        Dim topicsListTopPosition As Single

        agendaSlideId = slide1.SlideID
        itemTop = templateAgendaBodyShape.Top
        LineCounter = 1
        nextTop = 0.0
        topicsListTopPosition = 0.0
        nextPosTop = templateAgendaBodyShape.Top + templateAgendaBodyShape.Height
        'Start Calculation

        splitTagArray = Nothing
        newAgendaItemShapeRange = Nothing

        newAgendaItemTopicShapeHeight = 0
        ' shapeCounter counts every shape pasted across all nodes and is never reset; the
        ' height-matching loops below derive their start index from it.
        shapeCounter = 0
        lineColumCounter = 0
        i = 0
        bTop = templateAgendaBodyShape.Top

        ' Each node is one agenda row, and exactly one of the four paste blocks matches any
        ' checkbox combination: responsible ticked, else location ticked, else time only, else
        ' none ticked.
        For Each multilevelNode As System.Windows.Forms.TreeNode In TreeView2.Nodes
            ' This block covers all four combinations with responsible ticked; cells are pasted in
            ' the order time, topic, responsible, location, each only if its template shape was
            ' fetched.
            If (chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True) Or _
               (chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True) Or _
               (chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True) Or _
               (chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True) Then
                If agendaTimeItemShape IsNot Nothing Then
                    ' Copy and Paste go through the system clipboard and replace its content;
                    ' DoEvents lets pending Windows messages be processed between the copy and the
                    ' paste.
                    agendaTimeItemShape.Copy()
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange = slide1.Shapes.Paste() 'There is always only one shape
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange.Left = agendaTimeItemShape.Left
                    ' Each cell keeps its template shape's Left and takes the current row's
                    ' itemTop, so all cells of a row share one top.
                    newAgendaItemShapeRange.Top = itemTop
                    ' The Tag must hold at least five fields separated by &&&, or indexing throws;
                    ' for example "09:00 &&& 09:30&&&Welcome&&&Team A&&&Room 1" gives the time
                    ' text "09:00-09:30".
                    splitTagArray = Split(multilevelNode.Tag, "&&&")
                    newAgendaItemShapeRange.TextFrame.TextRange.Text = splitTagArray(0).Trim() + "-" + splitTagArray(1).Trim()
                    shapeCounter = shapeCounter + 1
                End If
                If agendaTopicItemShape IsNot Nothing Then
                    agendaTopicItemShape.Copy()
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange = slide1.Shapes.Paste() 'There is always only one shape
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange.Left = agendaTopicItemShape.Left
                    newAgendaItemShapeRange.Top = itemTop
                    splitTagArray = Split(multilevelNode.Tag, "&&&")
                    ' The topic field is used untrimmed, unlike the other fields.
                    newAgendaItemShapeRange.TextFrame.TextRange.Text = splitTagArray(2)
                    shapeCounter = shapeCounter + 1
                End If
                If agendaResponsibleItemShape IsNot Nothing Then
                    agendaResponsibleItemShape.Copy()
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange = slide1.Shapes.Paste() 'There is always only one shape
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange.Left = agendaResponsibleItemShape.Left
                    newAgendaItemShapeRange.Top = itemTop
                    splitTagArray = Split(multilevelNode.Tag, "&&&")
                    newAgendaItemShapeRange.TextFrame.TextRange.Text = splitTagArray(3).Trim()
                    shapeCounter = shapeCounter + 1
                End If
                If agendaLocationItemShape IsNot Nothing Then
                    agendaLocationItemShape.Copy()
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange = slide1.Shapes.Paste() 'There is always only one shape
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange.Left = agendaLocationItemShape.Left
                    newAgendaItemShapeRange.Top = itemTop
                    splitTagArray = Split(multilevelNode.Tag, "&&&")
                    newAgendaItemShapeRange.TextFrame.TextRange.Text = splitTagArray(4).Trim()
                    shapeCounter = shapeCounter + 1
                End If
            End If

            ' This block handles location ticked with responsible unticked: time (when ticked),
            ' topic and location cells, skipping the responsible field.
            If (chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False) Or _
               (chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False) Then
                If agendaTimeItemShape IsNot Nothing Then
                    agendaTimeItemShape.Copy()
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange = slide1.Shapes.Paste() 'There is always only one shape
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange.Left = agendaTimeItemShape.Left
                    newAgendaItemShapeRange.Top = itemTop
                    splitTagArray = Split(multilevelNode.Tag, "&&&")
                    newAgendaItemShapeRange.TextFrame.TextRange.Text = splitTagArray(0).Trim() + "-" + splitTagArray(1).Trim()
                    shapeCounter = shapeCounter + 1
                End If
                If agendaTopicItemShape IsNot Nothing Then
                    agendaTopicItemShape.Copy()
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange = slide1.Shapes.Paste() 'There is always only one shape
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange.Left = agendaTopicItemShape.Left
                    newAgendaItemShapeRange.Top = itemTop
                    splitTagArray = Split(multilevelNode.Tag, "&&&")
                    newAgendaItemShapeRange.TextFrame.TextRange.Text = splitTagArray(2)
                    shapeCounter = shapeCounter + 1
                End If
                If agendaLocationItemShape IsNot Nothing Then
                    agendaLocationItemShape.Copy()
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange = slide1.Shapes.Paste() 'There is always only one shape
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange.Left = agendaLocationItemShape.Left
                    newAgendaItemShapeRange.Top = itemTop
                    splitTagArray = Split(multilevelNode.Tag, "&&&")
                    newAgendaItemShapeRange.TextFrame.TextRange.Text = splitTagArray(4).Trim()
                    shapeCounter = shapeCounter + 1
                End If
            End If

            ' This block handles only time ticked: a time cell and a topic cell.
            If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False Then
                If agendaTimeItemShape IsNot Nothing Then
                    agendaTimeItemShape.Copy()
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange = slide1.Shapes.Paste() 'There is always only one shape
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange.Left = agendaTimeItemShape.Left
                    newAgendaItemShapeRange.Top = itemTop
                    splitTagArray = Split(multilevelNode.Tag, "&&&")
                    newAgendaItemShapeRange.TextFrame.TextRange.Text = splitTagArray(0).Trim() + "-" + splitTagArray(1).Trim()
                    shapeCounter = shapeCounter + 1
                End If
                If agendaTopicItemShape IsNot Nothing Then
                    agendaTopicItemShape.Copy()
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange = slide1.Shapes.Paste() 'There is always only one shape
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange.Left = agendaTopicItemShape.Left
                    newAgendaItemShapeRange.Top = itemTop
                    splitTagArray = Split(multilevelNode.Tag, "&&&")
                    newAgendaItemShapeRange.TextFrame.TextRange.Text = splitTagArray(2)
                    shapeCounter = shapeCounter + 1
                End If
            End If

            ' This block handles nothing ticked: the topic cell alone.
            If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then
                If agendaTopicItemShape IsNot Nothing Then
                    agendaTopicItemShape.Copy()
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange = slide1.Shapes.Paste() 'There is always only one shape
                    System.Windows.Forms.Application.DoEvents()
                    newAgendaItemShapeRange.Left = agendaTopicItemShape.Left
                    newAgendaItemShapeRange.Top = itemTop
                    splitTagArray = Split(multilevelNode.Tag, "&&&")
                    newAgendaItemShapeRange.TextFrame.TextRange.Text = splitTagArray(2)
                    shapeCounter = shapeCounter + 1
                End If
            End If

            ' Exactly one of the six height-matching blocks matches each checkbox combination.
            ' Each one scans slide shapes from an index derived from shapeCounter up to the last
            ' shape, finds the tallest, then sets that height on all of them. With all three
            ' ticked, four shapes are pasted per row, so after the second row shapeCounter is 8
            ' and the scan covers index 7 to Shapes.Count.
            If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = True Then
                'Find the shape with the max height
                For lineColumCounter = shapeCounter - 1 To slide1.Shapes.Count
                    ' newAgendaItemTopicShapeHeight is an Integer, so the Single height is rounded
                    ' to a whole number when stored, and shapes compared against it may be resized
                    ' by the fractional difference.
                    If slide1.Shapes.Item(lineColumCounter).Height > newAgendaItemTopicShapeHeight Then
                        newAgendaItemTopicShapeHeight = slide1.Shapes.Item(lineColumCounter).Height
                    End If
                Next lineColumCounter
                'Set the max height to all shapes of a line topic
                For lineColumCounter = shapeCounter - 1 To slide1.Shapes.Count
                    If newAgendaItemTopicShapeHeight <> slide1.Shapes.Item(lineColumCounter).Height Then
                        slide1.Shapes.Item(lineColumCounter).Height = newAgendaItemTopicShapeHeight
                    End If
                Next lineColumCounter
            End If

            ' Here three shapes are pasted per row, and the scan starts at shapeCounter itself.
            If chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = True Then
                'Find the shape with the max height
                For lineColumCounter = shapeCounter To slide1.Shapes.Count
                    If slide1.Shapes.Item(lineColumCounter).Height > newAgendaItemTopicShapeHeight Then
                        newAgendaItemTopicShapeHeight = slide1.Shapes.Item(lineColumCounter).Height
                    End If
                Next lineColumCounter
                'Set the max height to all shapes of a line topic
                For lineColumCounter = shapeCounter To slide1.Shapes.Count
                    If newAgendaItemTopicShapeHeight <> slide1.Shapes.Item(lineColumCounter).Height Then
                        slide1.Shapes.Item(lineColumCounter).Height = newAgendaItemTopicShapeHeight
                    End If
                Next lineColumCounter
            End If

            If chkTime.Checked = True And chkLocation.Checked = True And chkResponsible.Checked = False Then
                'Find the shape with the max height
                For lineColumCounter = shapeCounter To slide1.Shapes.Count
                    If slide1.Shapes.Item(lineColumCounter).Height > newAgendaItemTopicShapeHeight Then
                        newAgendaItemTopicShapeHeight = slide1.Shapes.Item(lineColumCounter).Height
                    End If
                Next lineColumCounter
                'Set the max height to all shapes of a line topic
                For lineColumCounter = shapeCounter To slide1.Shapes.Count
                    If newAgendaItemTopicShapeHeight <> slide1.Shapes.Item(lineColumCounter).Height Then
                        slide1.Shapes.Item(lineColumCounter).Height = newAgendaItemTopicShapeHeight
                    End If
                Next lineColumCounter
            End If

            If chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = True Then
                'Find the shape with the max height
                For lineColumCounter = shapeCounter To slide1.Shapes.Count
                    If slide1.Shapes.Item(lineColumCounter).Height > newAgendaItemTopicShapeHeight Then
                        newAgendaItemTopicShapeHeight = slide1.Shapes.Item(lineColumCounter).Height
                    End If
                Next lineColumCounter
                'Set the max height to all shapes of a line topic
                For lineColumCounter = shapeCounter To slide1.Shapes.Count
                    If newAgendaItemTopicShapeHeight <> slide1.Shapes.Item(lineColumCounter).Height Then
                        slide1.Shapes.Item(lineColumCounter).Height = newAgendaItemTopicShapeHeight
                    End If
                Next lineColumCounter
            End If

            ' These three combinations paste two shapes per row (the topic plus one other), and
            ' the scan starts one past shapeCounter.
            If (chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = True) Or _
              (chkTime.Checked = False And chkLocation.Checked = True And chkResponsible.Checked = False) Or _
              (chkTime.Checked = True And chkLocation.Checked = False And chkResponsible.Checked = False) Then
                For lineColumCounter = shapeCounter + 1 To slide1.Shapes.Count
                    If slide1.Shapes.Item(lineColumCounter).Height > newAgendaItemTopicShapeHeight Then
                        newAgendaItemTopicShapeHeight = slide1.Shapes.Item(lineColumCounter).Height
                    End If
                Next lineColumCounter
                'Set the max height to all shapes of a line topic
                For lineColumCounter = shapeCounter + 1 To slide1.Shapes.Count
                    If newAgendaItemTopicShapeHeight <> slide1.Shapes.Item(lineColumCounter).Height Then
                        slide1.Shapes.Item(lineColumCounter).Height = newAgendaItemTopicShapeHeight
                    End If
                Next lineColumCounter
            End If

            ' Here one shape is pasted per row and the scan starts two past shapeCounter; after
            ' the third row shapeCounter is 3, so the scan begins at index 5.
            If chkTime.Checked = False And chkLocation.Checked = False And chkResponsible.Checked = False Then
                For lineColumCounter = shapeCounter + 2 To slide1.Shapes.Count
                    If slide1.Shapes.Item(lineColumCounter).Height > newAgendaItemTopicShapeHeight Then
                        newAgendaItemTopicShapeHeight = slide1.Shapes.Item(lineColumCounter).Height
                    End If
                Next lineColumCounter
                'Set the max height to all shapes of a line topic
                For lineColumCounter = shapeCounter + 2 To slide1.Shapes.Count
                    If newAgendaItemTopicShapeHeight <> slide1.Shapes.Item(lineColumCounter).Height Then
                        slide1.Shapes.Item(lineColumCounter).Height = newAgendaItemTopicShapeHeight
                    End If
                Next lineColumCounter
            End If

            ' newAgendaItemShapeRange is the last shape pasted for this row, so its height after
            ' matching sets how far the next row moves down.
            bTop = newAgendaItemShapeRange.Height
            ' Rows are separated by a fixed gap of 5.385835 points.
            itemTop = itemTop + (newAgendaItemShapeRange.Height + 5.385835)
            ' The test uses the top of the next row, so a row fits only if its bottom plus the gap
            ' stays above the body's bottom. For example, body Top 100 and Height 300 give a limit
            ' of 400; a 20-point row at 380 moves itemTop to 405.385835, so that row goes to the
            ' next group.
            If itemTop < templateAgendaBodyShape.Top + templateAgendaBodyShape.Height Then
                ' The group number is appended as one more &&&-separated field, which becomes a
                ' sixth field when the Tag held five.
                multilevelNode.Tag = CStr(multilevelNode.Tag) & "&&&" & CStr(LineCounter)
            Else
                ' The overflowing row opens a new group: the number grows by one, only the last
                ' pasted shape is moved to the body top, and the next row goes below it.
                ' Continuing the example, itemTop becomes 100 + 20 + 5.385835 = 125.385835.
                LineCounter = LineCounter + 1
                multilevelNode.Tag = CStr(multilevelNode.Tag) & "&&&" & CStr(LineCounter)
                newAgendaItemShapeRange.Top = templateAgendaBodyShape.Top
                itemTop = templateAgendaBodyShape.Top + bTop + 5.385835
            End If
            ' Reset so that the tallest height found for one row does not carry into the next
            ' row's matching.
            newAgendaItemTopicShapeHeight = 0
        Next

        ' The temporary slide only served for measuring; deleting it and decrementing
        ' mSlidePosition leaves the slide order and position as they were, and the results stay in
        ' the node Tags.
        slide1.Delete()
        mSlidePosition = mSlidePosition - 1
        myTemplStrPresentation.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds the agenda from the slide IDs stored in the presentation's agenda custom XML part.
    ''' </summary>
    Private Sub btnUpdateAgenda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateAgenda.Click
        ' Any exception shows its message, and the Finally block closes the form in every case,
        ' including after the Exit Sub in the Catch.
        Try
            'Delete all agenda Slides
            Dim myCXMLNodes As Microsoft.Office.Core.CustomXMLNodes
            Dim orderArray() As Integer
            Dim itemCounter As Integer
            Dim listItem As Integer
            Dim delItem As Integer
            Dim myActivePresentation As Presentation = Globals.ThisAddIn.Application.ActivePresentation
            Dim myActiveSlide As Slide = Nothing
            Dim myTemplStrPresentation As Presentation = Nothing

            myTemplStrPresentation = Globals.ThisAddIn.Application.Presentations.Open _
            (Globals.ThisAddIn.myHelpers.getApplicationPath() & My.Resources.agendaLibraryPath & "\" & My.Resources.agendaTemplateName, MsoTriState.msoTrue, MsoTriState.msoFalse, MsoTriState.msoFalse)

            For Each myCustomXMLPart As Microsoft.Office.Core.CustomXMLPart In myActivePresentation.CustomXMLParts
                ' Only parts whose namespace matches the agenda URN setting are processed; every
                ' other part is skipped.
                If myCustomXMLPart.NamespaceURI = My.Settings.agendaNamespaceUrn Then
                    myCustomXMLPart = myActivePresentation.CustomXMLParts(My.Settings.agendaNamespaceUrn)
                    ' Maps the prefix qs to the agenda namespace so that the XPath below can name
                    ' its elements.
                    myCustomXMLPart.NamespaceManager.AddNamespace("qs", My.Settings.agendaNamespaceUrn)
                    ' Selects the slide elements inside a slides element that is a child of the
                    ' root element.
                    myCXMLNodes = myCustomXMLPart.SelectNodes("*/qs:slides/qs:slide")
                    itemCounter = myCXMLNodes.Count
                    ' The array is sized to the node count; with no nodes this gives an empty
                    ' array.
                    ReDim orderArray(itemCounter - 1)
                    itemCounter = 0
                    For Each myCurrentNode As Microsoft.Office.Core.CustomXMLNode In myCXMLNodes
                        ' The text of each slide element's first attribute is converted implicitly
                        ' to an Integer slide ID; text that is not numeric throws, and the Catch
                        ' shows the message.
                        listItem = (myCurrentNode.Attributes.Item(1).Text)
                        orderArray(itemCounter) = listItem
                        itemCounter = itemCounter + 1
                    Next
                    ' itemCounter now holds the last array index.
                    itemCounter = itemCounter - 1
                    ' The loop bound is fixed at count minus two when the loop starts, so slides
                    ' are deleted from the last listed ID down to the second, leaving itemCounter
                    ' at 0. For example, IDs 256, 257 and 258 delete 258 and then 257, and keep
                    ' 256.
                    For delItem = 0 To itemCounter - 1
                        myActiveSlide = Globals.ThisAddIn.Application.ActivePresentation.Slides.FindBySlideID(orderArray(itemCounter))
                        itemCounter = itemCounter - 1
                        myActiveSlide.Delete()
                    Next
                    ' With an empty list itemCounter is -1 here, so this index throws and the
                    ' Catch shows the message.
                    myActiveSlide = Globals.ThisAddIn.Application.ActivePresentation.Slides.FindBySlideID(orderArray(itemCounter))
                    ' The part is deleted before updateAgendaSlide runs, which receives the first
                    ' listed slide ID as the surviving slide.
                    myCustomXMLPart.Delete()
                    updateAgendaSlide((orderArray(itemCounter)))
                End If
            Next
            myTemplStrPresentation.Close()

        Catch myException As System.Exception
            ' Any failure shows its message and ends the handler.
            System.Windows.Forms.MessageBox.Show(myException.Message)
            Exit Sub
        Finally
            ' This runs both on success and after the Exit Sub in the Catch, so the dialog closes
            ' either way.
            Me.Close()
        End Try
    End Sub

End Class

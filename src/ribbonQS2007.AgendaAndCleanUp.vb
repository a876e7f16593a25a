Imports Office = Microsoft.Office.Core
Imports FenneRix.support
Imports System.Xml
Imports System.Windows.Forms
Imports System.Diagnostics
Imports PP = Microsoft.Office.Interop.PowerPoint
Partial Public Class ribbonQS2007
    Implements Office.IRibbonExtensibility

    Public Sub agendaButtonOnAction(ByVal control As Office.IRibbonControl)

        Dim blnOutlineOnly, blnAgendaOnly, blnOutlineSkip, _
        blnAgendaSkip, blnExistPosition As Boolean

        Dim strSectionName, strSlideString As String

        Dim intSectionCount, intSlideNumber, _
        intNextSlide As Integer

        Dim mysld As PP.Slide
        Dim panX As PP.Pane

        If Globals.ThisAddIn.myHelpers.checkForActivePresentation = True Then
            Try

                ' Some insane person has decided that the selected view of the active window
                ' will not be an object we can manipulate and it cannot be set by 
                ' programming. Instead, we must manually search for the slide view and then
                ' activate it. Thus, in order to make sure we are always working in a the
                ' slide view - or otherwise you risk mangling the layout of notes or 
                ' documents, we will set the window to be active first.

                Dim myCurrPresentation As PP.Presentation
                myCurrPresentation = Globals.ThisAddIn.Application.ActivePresentation

                ' The slide pane is activated so that View.Slide is read from slide view. Working
                ' in the notes or other views risks mangling their layout.
                For Each panX In Globals.ThisAddIn.Application.ActiveWindow.Panes

                    If panX.ViewType = PP.PpViewType.ppViewSlide Then
                        panX.Activate()
                        Exit For
                    End If
                Next

                mysld = CType(myCurrPresentation.Application.ActiveWindow.View.Slide, PP.Slide)

                ' This is the only badge. This one tests that there is a slide
                If mysld Is Nothing Then
                    ' With no current slide the command ends before any custom XML parts are
                    ' deleted or written, and no dialog is shown.
                    Exit Sub
                Else : intSlideNumber = mysld.SlideIndex
                End If

                blnOutlineOnly = False
                blnAgendaOnly = False
                blnOutlineSkip = False
                blnAgendaSkip = False
                strSectionName = ""
                strSlideString = ""
                intNextSlide = 1
                blnExistPosition = False
                Dim outlineNode, agendaNode As Xml.XmlNode
                outlineNode = Nothing
                agendaNode = Nothing
                Dim blnItemsFound As Boolean = False

                ' The previous position parts are deleted first, so the parts added below replace
                ' the old results instead of sitting beside them.
                For idxPart As Integer = myCurrPresentation.CustomXMLParts.Count To 1 Step -1
                    Dim prt As Microsoft.Office.Core.CustomXMLPart = myCurrPresentation.CustomXMLParts.Item(idxPart)
                    If prt.NamespaceURI = My.Settings.outlineSlidePositionNamespaceUrn Then
                        prt.Delete()
                    End If
                    If prt.NamespaceURI = My.Settings.agendaSlidePositionNamespaceUrn Then
                        prt.Delete()
                    End If
                Next

                For Each prt As Microsoft.Office.Core.CustomXMLPart In myCurrPresentation.CustomXMLParts
                    If prt.NamespaceURI = My.Settings.outlineNamespaceUrn Then
                        intNextSlide = 1
                        intSectionCount = 0
                        ' The qs prefix must be registered on this part's namespace manager before
                        ' the XPath below can resolve it.
                        prt.NamespaceManager.AddNamespace("qs", My.Settings.outlineNamespaceUrn)
                        Dim sections As Microsoft.Office.Core.CustomXMLNodes
                        ' For a part with no slide elements, the loop does nothing. Zero found
                        ' then equals zero expected, so an empty position part is stored and the
                        ' outline counts as complete.
                        sections = prt.SelectNodes("*/qs:slides/qs:slide")
                        Dim outlineSlidePositionCXP As New XmlDocument
                        Dim outlineSlidePositionNamespace As String = My.Settings.outlineSlidePositionNamespaceUrn
                        ' The root element uses the position namespace, which is why the first
                        ' loop above recognises and deletes this part on the next run.
                        outlineSlidePositionCXP.AppendChild(outlineSlidePositionCXP.CreateNode(XmlNodeType.Element, "qs", "outline", outlineSlidePositionNamespace))
                        ' Worked example: five slides, two section entries whose IDs are those of
                        ' slides 1 and 3, neither with an items child. The first section matches
                        ' slide 1, creates node A and exits. The second section scans from slide
                        ' 2: slide 2 does not match, so it is added to A as a userSlide; slide 3
                        ' matches and creates node B. Because that was the last section, the scan
                        ' continues and slides 4 and 5 are added to B. The result is A holding
                        ' slide 2 and B holding slides 4 and 5.
                        For Each sect As Microsoft.Office.Core.CustomXMLNode In sections

                            ' Set a local value to control when to stop looking
                            Dim i, sldTotal As Integer
                            sldTotal = myCurrPresentation.Slides.Count

                            ' Loop through the slides 
                            For i = intNextSlide To sldTotal

                                ' The General Algorithm - Make sure every slide has a node.
                                ' If the node doesn't exist, then create the node. Each
                                ' node can have any number of userslides (child nodes) - even 0.
                                ' A slide is determined to be complete if all of it's children
                                ' are contained between two section nodes, if child nodes follow
                                ' a section node, or if no child nodes follow a section node.


                                ' This is a routine for handling a situation where outline nodes
                                ' may have this odd, lone slide that got moved away from the
                                ' other slides. In this case, find where the slide is and tie
                                ' it to the outline node. Test this against a one slide deck.
                                If CInt(sect.Attributes(1).Text) <> myCurrPresentation.Slides.Item(i).SlideID And blnExistPosition = True Then
                                    If outlineNode Is Nothing = False Then
                                        Dim userSlide As Xml.XmlNode = outlineSlidePositionCXP.CreateNode(XmlNodeType.Element, "qs", "userSlide", outlineSlidePositionNamespace)
                                        outlineNode.AppendChild(userSlide)
                                        Dim slideForNode As Xml.XmlText = outlineSlidePositionCXP.CreateTextNode(myCurrPresentation.Slides.Item(i).SlideID)
                                        userSlide.AppendChild(slideForNode)

                                    End If
                                End If


                                ' Main routine. This routine is controled by general outline if
                                ' statements and by the value of blnItemsFound. If the first time
                                ' something is found in a outline node, then items were found
                                ' that qualify for this node. Thus, a node must be created. If
                                ' this is not the first time items were found, we can ignore 
                                ' everything below the point where we insert a node until
                                ' the next node. Slides are found here by searching for the item
                                ' that has the same position as the slide number. Then loop
                                ' through the children of the node and see if children have
                                ' content. If content is found, then we have a slide that flags
                                ' a bunch of other posibilities.

                                If CInt(sect.Attributes(1).Text) = myCurrPresentation.Slides.Item(i).SlideID Then
                                    blnItemsFound = False
                                    Dim j As Integer

                                    ' loop through the nodes to find "items" children
                                    For j = 1 To sect.ChildNodes.Count
                                        ' With no wildcard characters, Like matches only the exact
                                        ' name items.
                                        If sect.ChildNodes.Item(j).BaseName Like "items" Then
                                            blnItemsFound = True
                                            Exit For
                                        End If
                                    Next

                                    ' Only create the outline node if we are sure we haven't
                                    ' already done this already. This ensures that we don't
                                    ' create another duplicate node that is empty.

                                    If blnItemsFound = False Then
                                        ' A node is created only for a section without an items
                                        ' child. For a section with one, outlineNode still points
                                        ' at the previous node, so the slides that follow are
                                        ' attached there.
                                        outlineNode = outlineSlidePositionCXP.CreateNode(XmlNodeType.Element, "qs", "outlineSlide", outlineSlidePositionNamespace)
                                        outlineSlidePositionCXP.DocumentElement.AppendChild(outlineNode)
                                        Dim posid As Xml.XmlAttribute = outlineSlidePositionCXP.CreateAttribute("position")
                                        outlineNode.Attributes.Append(posid)
                                        ' SlideID is stored rather than the slide's index because
                                        ' the ID stays the same when slides are reordered.
                                        posid.Value = myCurrPresentation.Slides.Item(i).SlideID

                                    End If

                                    ' Code for final pass of loop of slides.
                                    ' Move the number in the outline counter. This is used 
                                    ' so that we can sequence quickly to the next slide as
                                    ' based on the assumption that slides in the outline
                                    ' should be proceeding. Incrementing the section count
                                    ' is used to know when to stop looking.

                                    intNextSlide = i + 1
                                    intSectionCount += 1
                                    blnExistPosition = True

                                    ' As long as not every section has been found, exit the
                                    ' loop and go on with the next section. After the last
                                    ' section the remaining slides are tied to its node.

                                    If intSectionCount <> sections.Count Then
                                        Exit For
                                    End If
                                End If

                            Next
                        Next

                        Dim myPresentation As PP.Presentation
                        myPresentation = Globals.ThisAddIn.Application.ActivePresentation
                        ' The new part is added only after all sections are processed. Adding it
                        ' inside the loop would write a half-built document.
                        myPresentation.CustomXMLParts.Add(outlineSlidePositionCXP.OuterXml)

                        ' The counts are equal only when every section's slide was found in order.
                        ' Otherwise the dialog is told to skip the outline, even though the
                        ' partial part was still added above.
                        If intSectionCount = sections.Count Then
                            blnOutlineOnly = True
                        Else
                            blnOutlineOnly = False
                            MsgBox(My.Resources.msgOutlineChanged, MsgBoxStyle.Information)
                            blnOutlineSkip = True
                        End If

                    Else
                        If blnOutlineOnly = False And blnOutlineSkip = False Then
                            blnOutlineOnly = False
                            blnOutlineSkip = False
                        End If
                    End If

                    ' The agenda part is processed by the same algorithm as the outline, writing
                    ' agendaSlide nodes under a qs:agenda root.
                    If prt.NamespaceURI = My.Settings.agendaNamespaceUrn Then
                        intNextSlide = 1
                        intSectionCount = 0
                        prt.NamespaceManager.AddNamespace("qs", My.Settings.agendaNamespaceUrn)
                        Dim sections As Microsoft.Office.Core.CustomXMLNodes
                        sections = prt.SelectNodes("*/qs:slides/qs:slide")

                        Dim agendaSlidePositionCXP As New XmlDocument
                        Dim agendaSlidePositionNamespace As String = My.Settings.agendaSlidePositionNamespaceUrn
                        agendaSlidePositionCXP.AppendChild(agendaSlidePositionCXP.CreateNode(XmlNodeType.Element, "qs", "agenda", agendaSlidePositionNamespace))
                        For Each sect As Microsoft.Office.Core.CustomXMLNode In sections

                            ' Set a local value to control when to stop looking
                            Dim i, sldTotal As Integer
                            sldTotal = myCurrPresentation.Slides.Count

                            ' Loop through the slides 
                            For i = intNextSlide To sldTotal

                                ' The General Algorithm - Make sure every slide has a node.
                                ' If the node doesn't exist, then create the node. Each
                                ' node can have any number of userslides (child nodes) - even 0.
                                ' A slide is determined to be complete if all of it's children
                                ' are contained between two section nodes, if child nodes follow
                                ' a section node, or if no child nodes follow a section node.


                                ' This is a routine for handling a situation where agenda nodes
                                ' may have this odd, lone slide that got moved away from the
                                ' other slides. In this case, find where the slide is and tie
                                ' it to the agenda node. Test this against a one slide deck.
                                If CInt(sect.Attributes(1).Text) <> myCurrPresentation.Slides.Item(i).SlideID And blnExistPosition = True Then
                                    ' This guard also keeps slides out of the document before the
                                    ' first agenda section has created a node.
                                    If agendaNode Is Nothing = False Then
                                        Dim userSlide As Xml.XmlNode = agendaSlidePositionCXP.CreateNode(XmlNodeType.Element, "qs", "userSlide", agendaSlidePositionNamespace)
                                        agendaNode.AppendChild(userSlide)
                                        Dim slideForNode As Xml.XmlText = agendaSlidePositionCXP.CreateTextNode(myCurrPresentation.Slides.Item(i).SlideID)
                                        userSlide.AppendChild(slideForNode)

                                    End If
                                End If


                                ' Main routine. This routine is controled by general agenda if
                                ' statements and by the value of blnItemsFound. If the first time
                                ' something is found in a agenda node, then items were found
                                ' that qualify for this node. Thus, a node must be created. If
                                ' this is not the first time items were found, we can ignore 
                                ' everything below the point where we insert a node until
                                ' the next node. 

                                ' Slides are found here by searching for the item
                                ' that has the same position as the slide number. Then loop
                                ' through the children of the node and see if children have
                                ' content. If content is found, then we have a slide that flags
                                ' a bunch of other posibilities.

                                If CInt(sect.Attributes(1).Text) = myCurrPresentation.Slides.Item(i).SlideID Then
                                    blnItemsFound = False
                                    Dim j As Integer

                                    ' loop through the nodes to find "items" children
                                    For j = 1 To sect.ChildNodes.Count
                                        If sect.ChildNodes.Item(j).BaseName Like "items" Then
                                            blnItemsFound = True
                                            Exit For
                                        End If
                                    Next

                                    ' Only create the agenda node if we are sure we haven't
                                    ' already done this already. This ensures that we don't
                                    ' create another duplicate node that is empty.
                                    If blnItemsFound = False Then
                                        agendaNode = agendaSlidePositionCXP.CreateNode(XmlNodeType.Element, "qs", "agendaSlide", agendaSlidePositionNamespace)
                                        agendaSlidePositionCXP.DocumentElement.AppendChild(agendaNode)
                                        Dim posid As Xml.XmlAttribute = agendaSlidePositionCXP.CreateAttribute("position")
                                        agendaNode.Attributes.Append(posid)
                                        posid.Value = myCurrPresentation.Slides.Item(i).SlideID

                                    End If

                                    ' Code for final pass of loop of slides.
                                    ' Move the number in the agenda counter. This is used 
                                    ' so that we can sequence quickly to the next slide as
                                    ' based on the assumption that slides in the agenda /
                                    ' sections view should be proceeding sequentially. 
                                    ' Incrementing the section count helps 
                                    ' us to know when to stop looking.

                                    intNextSlide = i + 1
                                    intSectionCount += 1
                                    blnExistPosition = True

                                    ' As long as not every section has been found, exit the
                                    ' loop and go on with the next section. After the last
                                    ' section the remaining slides are tied to its node.

                                    If intSectionCount <> sections.Count Then
                                        Exit For
                                    End If

                                End If

                            Next

                        Next

                        Dim myPresentation As PP.Presentation
                        myPresentation = Globals.ThisAddIn.Application.ActivePresentation
                        myPresentation.CustomXMLParts.Add(agendaSlidePositionCXP.OuterXml)
                        ' If the agenda does not fully match, the user is informed and the dialog
                        ' is told to skip the agenda.
                        If intSectionCount = sections.Count Then
                            blnAgendaOnly = True
                        Else : blnAgendaOnly = False
                            MsgBox(My.Resources.msgAgendaChanged, MsgBoxStyle.Information)
                            blnAgendaSkip = True
                        End If
                    Else
                        If blnAgendaOnly = False And blnAgendaSkip = False Then
                            blnAgendaOnly = False
                            blnAgendaSkip = False
                        End If

                    End If


                Next

                ' intSlideNumber is the current slide's SlideIndex. The four flags tell the dialog
                ' which stored structures fully matched the deck and which to skip.
                Dim myagendaSlides As New agendaSlides(intSlideNumber, blnOutlineOnly, blnAgendaOnly, blnOutlineSkip, blnAgendaSkip)
                ' The dialog is modal, and its owner is built from the host process's main window
                ' handle.
                myagendaSlides.ShowDialog(New MyWin32Window(System.Diagnostics.Process.GetCurrentProcess.MainWindowHandle))

            Catch ex As Exception
                ' The logging call gets its own Try, so a failure while logging cannot escape the
                ' ribbon callback.
                Try
                    ' Do we have a logging facility setup? If not then don't run it
                    Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch ex2 As Exception : End Try
            End Try
        End If
    End Sub

    Public Sub resetLayoutsAction(ByVal c As Office.IRibbonControl)
        If Globals.ThisAddIn.myHelpers.checkForActivePresentation = True Then
            Try
                Dim msgTitle, msgResetLayouts As String
                Dim intMsgBox As MsgBoxResult

                msgTitle = My.Application.Info.Title
                msgResetLayouts = My.Resources.msgResetLayouts

                intMsgBox = MsgBox(msgResetLayouts, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, msgTitle)
                If intMsgBox = MsgBoxResult.Yes Then
                    For Each sld As PP.Slide In Globals.ThisAddIn.Application.ActivePresentation.Slides
                        ' Assigning a slide's own layout back to it reapplies that layout to the
                        ' slide.
                        sld.CustomLayout = sld.CustomLayout ' what a ridiculous function - resets layout
                    Next
                End If

                Dim myViewType As PP.PpViewType
                myViewType = Globals.ThisAddIn.Application.ActiveWindow.ViewType

                ' Switching to the other view and straight back refreshes the window. This runs
                ' even when the reset was declined, and views other than normal and slide sorter
                ' are left alone.
                If myViewType = PP.PpViewType.ppViewNormal Then
                    Globals.ThisAddIn.Application.ActiveWindow.ViewType = PP.PpViewType.ppViewSlideSorter
                    Globals.ThisAddIn.Application.ActiveWindow.ViewType = myViewType
                ElseIf myViewType = PP.PpViewType.ppViewSlideSorter Then
                    Globals.ThisAddIn.Application.ActiveWindow.ViewType = PP.PpViewType.ppViewNormal
                    Globals.ThisAddIn.Application.ActiveWindow.ViewType = myViewType
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub


    Public Sub clearAnimationsAction(ByVal c As Office.IRibbonControl)

        If Globals.ThisAddIn.myHelpers.checkForActivePresentation = True Then
            Try
                Dim msgTitle, msgRemoveAllAnimations As String
                Dim intMsgBox As MsgBoxResult

                msgTitle = My.Application.Info.Title
                msgRemoveAllAnimations = My.Resources.msgRemoveAllAnimations
                Dim myPres As PP.Presentation

                intMsgBox = MsgBox(msgRemoveAllAnimations, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, msgTitle)
                If intMsgBox = MsgBoxResult.Yes Then
                    myPres = Globals.ThisAddIn.Application.ActivePresentation
                    Dim s As PP.Slide
                    For Each s In myPres.Slides
                        ' Item(1) is deleted until the count reaches zero, because deleting by a
                        ' rising index would skip the effect that shifts into each freed position.
                        While s.TimeLine.MainSequence.Count > 0
                            s.TimeLine.MainSequence.Item(1).Delete()
                        End While
                        ' Interactive (trigger) sequences are separate from the main sequence and
                        ' must be cleared on their own.
                        For Each sqn As PP.Sequence In s.TimeLine.InteractiveSequences
                            While sqn.Count > 0
                                sqn.Item(1).Delete()
                            End While
                        Next
                    Next

                    ' Now remove all animations from layouts
                    Dim myLayout As PP.CustomLayout
                    ' Layouts and the master carry their own timelines. Clearing only the slides
                    ' would leave animations that the slides inherit.
                    For Each myLayout In myPres.SlideMaster.CustomLayouts
                        While myLayout.TimeLine.MainSequence.Count > 0
                            myLayout.TimeLine.MainSequence.Item(1).Delete()
                        End While
                        For Each sqn As PP.Sequence In myLayout.TimeLine.InteractiveSequences
                            While sqn.Count > 0
                                sqn.Item(1).Delete()
                            End While
                        Next

                    Next

                    ' Now remove all animations from main slide layout
                    While myPres.SlideMaster.TimeLine.MainSequence.Count > 0
                        myPres.SlideMaster.TimeLine.MainSequence.Item(1).Delete()
                    End While
                    For Each sqn As PP.Sequence In myPres.SlideMaster.TimeLine.InteractiveSequences
                        While sqn.Count > 0
                            sqn.Item(1).Delete()
                        End While
                    Next
                End If
            Catch ex As Exception
                ' No error handling needed here at this time
            End Try
        End If

    End Sub

    Public Sub clearNotesAction(ByVal c As Office.IRibbonControl)

        If Globals.ThisAddIn.myHelpers.checkForActivePresentation = True Then
            Try
                Dim msgTitle, msgRemoveAllNotes As String
                Dim intMsgBox As MsgBoxResult

                msgTitle = My.Application.Info.Title
                msgRemoveAllNotes = My.Resources.msgRemoveAllNotes

                intMsgBox = MsgBox(msgRemoveAllNotes, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, msgTitle)
                If intMsgBox = MsgBoxResult.Yes Then
                    Dim sld As PP.Slide
                    For Each sld In Globals.ThisAddIn.Application.ActivePresentation.Slides

                        ' Every notes-page shape that has text is emptied, not only the notes
                        ' body. The shapes themselves stay in place.
                        For Each shp As PP.Shape In sld.NotesPage.Shapes
                            ' HasTextFrame is checked before TextFrame is read, because shapes
                            ' without a text frame have no text to test.
                            If shp.HasTextFrame = Office.MsoTriState.msoTrue Then
                                If shp.TextFrame.HasText = Office.MsoTriState.msoTrue Then
                                    shp.TextFrame.DeleteText()
                                End If
                            End If
                        Next
                    Next
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class

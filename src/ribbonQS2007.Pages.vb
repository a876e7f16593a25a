' Ribbon handlers that change the active slide's layout to show a subtitle, a full content area,
' or a left or right half-page content area. The full-page action switches the slide to a fixed
' master layout, chosen by whether the current layout carries a subtitle-tagged shape. The
' subtitle and half-page paths instead duplicate the slide's current layout, assign the copy to
' the slide, and paste shapes found by their "name" tag in layouts of the add-in's standard
' presentation. Both public actions first check for a presentation and a valid view. Past those
' checks, they show the design warning when warnings are on and the template check fails, log
' exceptions instead of raising them, and register an undo step in a Finally block.
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports Office = Microsoft.Office.Core

Partial Public Class ribbonQS2007

#Region "add Pages"

    ''' <summary>
    ''' Gives the selected slide a subtitle. If its layout already has a placeholder tagged as the
    ''' subtitle, the slide is only reset. Otherwise the layout is duplicated and the subtitle shape
    ''' from the standard presentation's title-and-subtitle layout is pasted into the copy. Unlike
    ''' the public actions, it does not check for an active presentation or a valid view itself.
    ''' </summary>
    Private Sub insertSubTitle()
        Dim thisSlide As PowerPoint.Slide = Nothing
        Dim subTitleExists As Boolean = False

        Try
            ' TryCast yields Nothing when the view holds no slide, which leads to the no-slide
            ' message rather than an exception.
            thisSlide = TryCast(Globals.ThisAddIn.Application.ActiveWindow.View.Slide, PowerPoint.Slide)
            Dim correctTemplate As Boolean = Globals.ThisAddIn.myHelpers.checkForCorrectTemplate(Globals.ThisAddIn.Application.ActivePresentation)

            ' The warning dialog is informational only: once the modal dialog closes, the method
            ' carries on regardless of the template check.
            If Globals.ThisAddIn.warningState = True And correctTemplate = False Then
                Dim warnForm As designWarning = New designWarning
                warnForm.ShowDialog()
            End If

            If Not thisSlide Is Nothing Then

                ' Only placeholders are inspected, so a non-placeholder shape carrying the
                ' subtitle tag does not count as an existing subtitle.
                For Each layoutShape As PowerPoint.Shape In thisSlide.CustomLayout.Shapes

                    If layoutShape.Type = Office.MsoShapeType.msoPlaceholder Then
                        If layoutShape.Tags.Item("name") = My.Settings.subTitleNameTagValue Then
                            ' When a subtitle already exists, the slide is reset against its
                            ' current layout and no new layout is created.
                            resetSlide(thisSlide)
                            subTitleExists = True
                            Exit For
                        End If
                    End If

                Next

                If subTitleExists = False Then

                    ' add Layout
                    Dim newLayout As PowerPoint.CustomLayout = thisSlide.CustomLayout.Duplicate
                    ' The copy is named from countLayouts without adding one, whereas
                    ' insertHalfPage adds one; for example, a count of 7 gives "Layout 7". Nothing
                    ' in this file looks these generated layouts up by name.
                    Dim layoutCount As Integer = countLayouts(thisSlide)
                    newLayout.Name = "Layout " & layoutCount.ToString
                    ' The slide is moved to the copy before anything is pasted, so the edits land
                    ' on this slide's new layout and not on the original that other slides may
                    ' share.
                    thisSlide.CustomLayout = newLayout

                    ' add Shape
                    Dim subtitleToInsert As PowerPoint.Shape
                    ' The source shape comes from the standard presentation's master, not the
                    ' active one. A Nothing result skips pasting, but the slide is still reset and
                    ' unused layouts are still cleaned up.
                    subtitleToInsert = getShapeByNameTag(Globals.ThisAddIn.standardPresentation.SlideMaster.CustomLayouts(My.Settings.layoutTitleSubTitleIndex), My.Settings.subTitleNameTagValue)

                    If Not subtitleToInsert Is Nothing Then
                        Try
                            subtitleToInsert.Copy()
                            ' DoEvents between the clipboard copy and the paste lets pending
                            ' messages be processed before the layout reads the clipboard.
                            Application.DoEvents()
                            Dim pastedShape As PowerPoint.ShapeRange = newLayout.Shapes.Paste
                            Application.DoEvents()
                            ' Tagging the pasted shape is what lets insertFullPageAction's
                            ' getShapeByNameTag recognise this layout as one with a subtitle.
                            pastedShape.Tags.Add("name", My.Settings.subTitleNameTagValue)

                        Catch ex As Exception
                            Try
                                ' A failed paste is logged and the method still resets the slide;
                                ' a failure of the logger itself is swallowed.
                                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
                            Catch ex2 As Exception
                                ' nothing to do anymore
                            End Try
                        End Try
                    End If
                    resetSlide(thisSlide)
                    ' Cleanup runs after the slide has moved to the new layout, so the layout it
                    ' left is no longer in use by this slide.
                    removeNonUsedLayouts(thisSlide.Design.SlideMaster)

                End If

            Else
                MsgBox(My.Resources.msgNoSlideSelectedError)
            End If

        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception
            End Try
        Finally
            ' Runs on every path, including the no-slide message and caught exceptions.
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try

    End Sub

    ' this sub adds a full page based on the layout titleContent
    Public Sub insertFullPageAction(ByVal c As Office.IRibbonControl)
        ' Ribbon callback whose control argument is not used. The view check exits before the Try,
        ' so no undo step is registered on that path.
        If Globals.ThisAddIn.myHelpers.checkForActivePresentation Then

            If proofCorrectView(Globals.ThisAddIn.Application.ActiveWindow) = False Then
                MsgBox(My.Resources.msgInvalidViewForElement, MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
                Exit Sub
            End If

            Dim thisPres As PowerPoint.Presentation = Globals.ThisAddIn.Application.ActivePresentation
            Dim thisSlide As PowerPoint.Slide = Nothing

            Try
                thisSlide = TryCast(Globals.ThisAddIn.Application.ActiveWindow.View.Slide, PowerPoint.Slide)
                Dim correctTemplate As Boolean = Globals.ThisAddIn.myHelpers.checkForCorrectTemplate(Globals.ThisAddIn.Application.ActivePresentation)

                If Globals.ThisAddIn.warningState = True And correctTemplate = False Then
                    Dim warnForm As designWarning = New designWarning
                    warnForm.ShowDialog()
                End If

                If Not thisSlide Is Nothing Then
                    ' The subtitle tag decides the target layout. Without it the slide gets the
                    ' title-and-one-content layout; with it, the title-subtitle-one-content
                    ' layout, so an existing subtitle is kept.
                    Dim subTitle As PowerPoint.Shape = getShapeByNameTag(thisSlide.CustomLayout, My.Settings.subTitleNameTagValue)

                    If subTitle Is Nothing Then
                        ' Layouts are taken from the active presentation's master here, whereas
                        ' the subtitle and half-page paths copy shapes from the standard
                        ' presentation.
                        thisSlide.CustomLayout = thisPres.SlideMaster.CustomLayouts(My.Settings.layoutTitleOneContentIndex)
                    Else
                        thisSlide.CustomLayout = thisPres.SlideMaster.CustomLayouts(My.Settings.layoutTitleSubTitleOneContentIndex)
                    End If

                    ' Runs after the slide has switched layouts, so the layout it previously used
                    ' can be found unused.
                    removeNonUsedLayouts(thisSlide.Design.SlideMaster)
                Else
                    MsgBox(My.Resources.msgNoSlideSelectedError)
                End If
            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
                Catch ex2 As Exception
                End Try
            Finally
                Globals.ThisAddIn.myHelpers.registerUndo()
            End Try

        Else
            MsgBox(My.Resources.msgNoPresentationError, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ' this sub adds a half page layout
    Public Sub insertHalfPageAction(ByVal c As Office.IRibbonControl)
        ' Maps the ribbon control's Id to a source layout and a name tag. Left and right variants
        ' of the same style share one layout index and differ only in the tag, which decides which
        ' half is copied.
        If Globals.ThisAddIn.myHelpers.checkForActivePresentation Then

            If proofCorrectView(Globals.ThisAddIn.Application.ActiveWindow) = False Then
                MsgBox(My.Resources.msgInvalidViewForElement, MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
                Exit Sub
            End If

            Try
                Dim correctTemplate As Boolean = Globals.ThisAddIn.myHelpers.checkForCorrectTemplate(Globals.ThisAddIn.Application.ActivePresentation)

                If Globals.ThisAddIn.warningState = True And correctTemplate = False Then
                    Dim warnForm As designWarning = New designWarning
                    warnForm.ShowDialog()
                End If

                ' The standard presentation supplies the source layouts; the active presentation
                ' only receives copies of their shapes.
                Dim actMaster As PowerPoint.Master = Globals.ThisAddIn.standardPresentation.SlideMaster

                ' For example, Id "halfRightTitleLine" passes the layout at
                ' layoutTwoContentsTitleLineIndex together with halfRightTitleLineNameTagValue.
                Select Case c.Id
                    Case "halfLeftTitleBorder"
                        insertHalfPages(actMaster.CustomLayouts(My.Settings.layoutTwoContentsTitleBorderIndex), My.Settings.halfLeftTitleBorderNameTagValue)
                    Case "halfLeftTitleNoBorder"
                        insertHalfPages(actMaster.CustomLayouts(My.Settings.layoutTwoContentsTitleNoBorderIndex), My.Settings.halfLeftTitleNoBorderNameTagValue)
                    Case "halfLeftTitleLine"
                        insertHalfPages(actMaster.CustomLayouts(My.Settings.layoutTwoContentsTitleLineIndex), My.Settings.halfLeftTitleLineNameTagValue)
                    Case "halfLeftNoTitleNoBorder"
                        insertHalfPages(actMaster.CustomLayouts(My.Settings.layoutTwoContentsNoTitleNoBorderIndex), My.Settings.halfLeftNoTitleNoBorderNameTagValue)
                    Case "halfRightTitleBorder"
                        insertHalfPages(actMaster.CustomLayouts(My.Settings.layoutTwoContentsTitleBorderIndex), My.Settings.halfRightTitleBorderNameTagValue)
                    Case "halfRightTitleNoBorder"
                        insertHalfPages(actMaster.CustomLayouts(My.Settings.layoutTwoContentsTitleNoBorderIndex), My.Settings.halfRightTitleNoBorderNameTagValue)
                    Case "halfRightTitleLine"
                        insertHalfPages(actMaster.CustomLayouts(My.Settings.layoutTwoContentsTitleLineIndex), My.Settings.halfRightTitleLineNameTagValue)
                    Case "halfRightNoTitleNoBorder"
                        insertHalfPages(actMaster.CustomLayouts(My.Settings.layoutTwoContentsNoTitleNoBorderIndex), My.Settings.halfRightNoTitleNoBorderNameTagValue)
                    ' An unknown Id changes nothing, but the Finally block still registers an undo
                    ' step.
                    Case Else
                End Select

            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
                Catch ex2 As Exception
                End Try
            Finally
                ' insertHalfPage registers its own undo step in its Finally block, so a half-page
                ' action reaches registerUndo twice.
                Globals.ThisAddIn.myHelpers.registerUndo()
            End Try

        Else
            MsgBox(My.Resources.msgNoPresentationError, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Packs the source layout and tag into insertPageArguments; whichCaption is set empty and is
    ''' not read by insertHalfPage. Any exception here is discarded without logging.
    ''' </summary>
    Private Sub insertHalfPages(ByVal whereToFound As PowerPoint.CustomLayout, ByVal which As String)

        Try
            Dim arguments As insertPageArguments

            arguments.layout = whereToFound
            arguments.which = which
            arguments.whichCaption = ""

            insertHalfPage(arguments)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Replaces one half of the slide's content area. On a duplicate of the current layout, it
    ''' removes the full-page shape and every half shape of the same side. It then pastes the chosen
    ''' half shape and, depending on the source layout, that side's caption and line.
    ''' </summary>
    Private Sub insertHalfPage(ByVal arguments As insertPageArguments)
        Try
            ' CType throws if the view returns an object that is not a Slide, and the outer Catch
            ' logs it. A Nothing result falls through the check below, and the method then does
            ' nothing and shows no message.
            Dim thisSlide As PowerPoint.Slide = CType(Globals.ThisAddIn.Application.ActiveWindow.View.Slide, PowerPoint.Slide)

            If Not thisSlide Is Nothing Then
                Dim subTitle As PowerPoint.Shape = getShapeByNameTag(thisSlide.CustomLayout, arguments.which)

                If Not subTitle Is Nothing Then
                    ' If the current layout already holds a shape with this tag, the same layout
                    ' is simply reassigned to the slide. Nothing is duplicated, reset or cleaned
                    ' up.
                    thisSlide.CustomLayout = thisSlide.CustomLayout
                Else
                    ' add Layout
                    Dim newLayout As PowerPoint.CustomLayout = thisSlide.CustomLayout.Duplicate
                    Dim layoutCount As Integer = countLayouts(thisSlide)
                    ' Here the name is the count plus one, so a count of 7 gives "Layout 8".
                    newLayout.Name = "Layout " & (layoutCount + 1).ToString
                    thisSlide.CustomLayout = newLayout

                    ' delete the full page
                    deleteShape(newLayout, My.Settings.fullNameTagValue)

                    ' delete all other halfpages
                    If arguments.which.IndexOf("Left") > 0 Then
                        ' The side is read from the tag text: "Left" must occur after the first
                        ' character, so a tag starting with "Left" counts as neither side. Along
                        ' with the full-page shape, all six left-side shapes go, caption and line
                        ' included, so the previous half leaves no leftovers.
                        deleteShape(newLayout, My.Settings.halfLeftCaptionNameTagValue)
                        deleteShape(newLayout, My.Settings.halfLeftLineNameTagValue)
                        deleteShape(newLayout, My.Settings.halfLeftNoTitleNoBorderNameTagValue)
                        deleteShape(newLayout, My.Settings.halfLeftTitleBorderNameTagValue)
                        deleteShape(newLayout, My.Settings.halfLeftTitleLineNameTagValue)
                        deleteShape(newLayout, My.Settings.halfLeftTitleNoBorderNameTagValue)
                    End If

                    ' This check is independent of the left one, so a tag containing both words
                    ' after its first character would clear both sides.
                    If arguments.which.IndexOf("Right") > 0 Then
                        deleteShape(newLayout, My.Settings.halfRightCaptionNameTagValue)
                        deleteShape(newLayout, My.Settings.halfRightLineNameTagValue)
                        deleteShape(newLayout, My.Settings.halfRightNoTitleNoBorderNameTagValue)
                        deleteShape(newLayout, My.Settings.halfRightTitleBorderNameTagValue)
                        deleteShape(newLayout, My.Settings.halfRightTitleLineNameTagValue)
                        deleteShape(newLayout, My.Settings.halfRightTitleNoBorderNameTagValue)
                    End If

                    ' add Shape
                    Dim elementToInsert As PowerPoint.Shape
                    ' The chosen half shape is looked up by tag in the source layout. Unlike
                    ' insertSubTitle, no name tag is added to the pasted shape afterwards.
                    elementToInsert = getShapeByNameTag(arguments.layout, arguments.which)

                    If Not elementToInsert Is Nothing Then
                        Try
                            elementToInsert.Copy()
                            Application.DoEvents()
                            newLayout.Shapes.Paste()
                            Application.DoEvents()
                        Catch ex As Exception
                            Try
                                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
                            Catch ex2 As Exception
                            End Try
                        End Try
                    End If

                    ' Extras depend on the source layout's name compared with resource strings.
                    ' The title-border and title-no-border layouts add a caption, the title-line
                    ' layout adds a caption and a line, and the no-title layout adds nothing.
                    If arguments.layout.Name = My.Resources.layoutTwoContentsTitleBorderName Then
                        ' insert caption
                        Dim captionShapeNameTag As String

                        ' Any tag without "Left" after its first character takes the right-side
                        ' caption.
                        If arguments.which.IndexOf("Left") > 0 Then
                            captionShapeNameTag = My.Settings.halfLeftCaptionNameTagValue
                        Else
                            captionShapeNameTag = My.Settings.halfRightCaptionNameTagValue
                        End If

                        elementToInsert = getShapeByNameTag(arguments.layout, captionShapeNameTag)
                        If Not elementToInsert Is Nothing Then
                            Try
                                elementToInsert.Copy()
                                Application.DoEvents()
                                newLayout.Shapes.Paste()
                                Application.DoEvents()
                            Catch ex As Exception
                                Try
                                    Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
                                Catch ex2 As Exception
                                End Try
                            End Try
                        End If
                    End If

                    If arguments.layout.Name = My.Resources.layoutTwoContentsTitleNoBorderName Then
                        ' insert caption
                        Dim captionShapeNameTag As String

                        If arguments.which.IndexOf("Left") > 0 Then
                            captionShapeNameTag = My.Settings.halfLeftCaptionNameTagValue
                        Else
                            captionShapeNameTag = My.Settings.halfRightCaptionNameTagValue
                        End If

                        elementToInsert = getShapeByNameTag(arguments.layout, captionShapeNameTag)
                        If Not elementToInsert Is Nothing Then
                            Try
                                elementToInsert.Copy()
                                Application.DoEvents()
                                newLayout.Shapes.Paste()
                                Application.DoEvents()
                            Catch ex As Exception
                                Try
                                    Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)

                                Catch ex2 As Exception
                                End Try
                            End Try
                        End If
                    End If

                    ' Example: for "halfRightTitleLine", if its tag has "Right" after the first
                    ' character, the full shape and six right-side shapes are deleted. The right
                    ' title-line half, the right caption and the right line are then pasted in
                    ' that order.
                    If arguments.layout.Name = My.Resources.layoutTwoContentsTitleLineName Then

                        ' insert caption
                        Dim captionShapeNameTag As String

                        If arguments.which.IndexOf("Left") > 0 Then
                            captionShapeNameTag = My.Settings.halfLeftCaptionNameTagValue
                        Else
                            captionShapeNameTag = My.Settings.halfRightCaptionNameTagValue
                        End If

                        elementToInsert = getShapeByNameTag(arguments.layout, captionShapeNameTag)
                        If Not elementToInsert Is Nothing Then
                            Try
                                elementToInsert.Copy()
                                Application.DoEvents()
                                newLayout.Shapes.Paste()
                                Application.DoEvents()
                            Catch ex As Exception
                                Try
                                    Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)

                                Catch ex2 As Exception
                                End Try
                            End Try
                        End If

                        ' insert line
                        Dim lineShapeNameTag As String

                        ' The line's side follows the same "Left" rule as the caption above.
                        If arguments.which.IndexOf("Left") > 0 Then
                            lineShapeNameTag = My.Settings.halfLeftLineNameTagValue
                        Else
                            lineShapeNameTag = My.Settings.halfRightLineNameTagValue
                        End If

                        elementToInsert = getShapeByNameTag(arguments.layout, lineShapeNameTag)
                        If Not elementToInsert Is Nothing Then
                            Try
                                elementToInsert.Copy()
                                Application.DoEvents()
                                newLayout.Shapes.Paste()
                                Application.DoEvents()
                            Catch ex As Exception
                                Try
                                    Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)

                                Catch ex2 As Exception
                                End Try
                            End Try
                        End If
                    End If

                    ' Reset and cleanup run only when a new layout was built, after all pastes.
                    resetSlide(thisSlide)
                    removeNonUsedLayouts(thisSlide.Design.SlideMaster)

                End If
            End If

        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception
            End Try
        Finally
            ' Runs for every call, including the already-present branch and a slide that is
            ' Nothing.
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try

    End Sub

#End Region

End Class

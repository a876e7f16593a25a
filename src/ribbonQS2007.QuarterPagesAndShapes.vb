' Ribbon callbacks that place template elements from the add-in's standard presentation onto the
' active PowerPoint slide. A quarter-page button maps its control Id to a layout of the standard
' master, plus a body tag and a caption tag. insertQuarterPage then copies the slide's current
' layout, strips conflicting full and half shapes, pastes the chosen pieces into the copy and
' prunes layouts whose names start with "Layout". Special-shape and label buttons copy a tagged
' shape from a fixed source slide onto the active slide, or realign an existing shape that has the
' same tag. Each path checks the template and may show a warning, logs errors through
' newLogWriter, and calls registerUndo in a Finally block.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core
Imports Microsoft.Office.Tools.Ribbon
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Reflection
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Win32
Imports CustomLayout = Microsoft.Office.Interop.PowerPoint.CustomLayout
Imports System.Windows.Forms
Imports System.Diagnostics

Partial Public Class ribbonQS2007
    Implements IRibbonExtensibility

#Region "quarter pages"

    ''' <summary>
    ''' Callback for the sixteen quarter-page buttons. The Id picks the layout index from
    ''' caption/no-caption and border/no-border, and picks the body and caption tags from the
    ''' corner. An Id not listed does nothing, though registerUndo still runs in the Finally block.
    ''' </summary>
    Sub insertQuarterPageAction(ByVal c As IRibbonControl)

        ' Without an active presentation, only the message in the Else branch is shown and nothing
        ' is inserted.
        If Globals.ThisAddIn.myHelpers.checkForActivePresentation() = True Then
            With Globals.ThisAddIn
                Dim warningTest As Boolean
                ' This check sits before the Try, so an invalid view exits without reaching the
                ' Finally block and registers no undo.
                If proofCorrectView(Globals.ThisAddIn.Application.ActiveWindow) = False Then
                    MsgBox(My.Resources.msgInvalidViewForElement, MsgBoxStyle.Exclamation, My.Application.Info.ProductName)
                    Exit Sub
                End If
                Try
                    ' The warning is informational only: after the dialog closes, the insertion
                    ' goes ahead whatever the user chose. It appears only when warningState is
                    ' True and the template check returned False.
                    warningTest = .myHelpers.checkForCorrectTemplate(Globals.ThisAddIn.Application.ActivePresentation)
                    If Globals.ThisAddIn.warningState = True And warningTest = False Then
                        Dim warning As New designWarning
                        warning.ShowDialog()
                    End If
                    ' Source layouts come from the standard presentation's master, not the active
                    ' one. The settings hold 1-based indexes into its CustomLayouts collection.
                    Dim mst As PowerPoint.Master = .standardPresentation.SlideMaster
                    Select Case c.Id
                        Case "quarterCaptionBorderTopLeft"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterCaptionBorderIndex), My.Settings.quarterCaptionBorderTopLeftBodyNameTagValue, My.Settings.quarterCaptionBorderTopLeftCaptionNameTagValue)
                        Case "quarterCaptionBorderBottomLeft"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterCaptionBorderIndex), My.Settings.quarterCaptionBorderBottomLeftBodyNameTagValue, My.Settings.quarterCaptionBorderBottomLeftCaptionNameTagValue)
                        Case "quarterCaptionBorderTopRight"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterCaptionBorderIndex), My.Settings.quarterCaptionBorderTopRightBodyNameTagValue, My.Settings.quarterCaptionBorderTopRightCaptionNameTagValue)
                        Case "quarterCaptionBorderBottomRight"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterCaptionBorderIndex), My.Settings.quarterCaptionBorderBottomRightBodyNameTagValue, My.Settings.quarterCaptionBorderBottomRightCaptionNameTagValue)
                        Case "quarterCaptionNoBorderTopLeft"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterCaptionNoBorderIndex), My.Settings.quarterCaptionNoBorderTopLeftBodyNameTagValue, My.Settings.quarterCaptionNoBorderTopLeftCaptionNameTagValue)
                        Case "quarterCaptionNoBorderBottomLeft"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterCaptionNoBorderIndex), My.Settings.quarterCaptionNoBorderBottomLeftBodyNameTagValue, My.Settings.quarterCaptionNoBorderBottomLeftCaptionNameTagValue)
                        Case "quarterCaptionNoBorderTopRight"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterCaptionNoBorderIndex), My.Settings.quarterCaptionNoBorderTopRightBodyNameTagValue, My.Settings.quarterCaptionNoBorderTopRightCaptionNameTagValue)
                        Case "quarterCaptionNoBorderBottomRight"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterCaptionNoBorderIndex), My.Settings.quarterCaptionNoBorderBottomRightBodyNameTagValue, My.Settings.quarterCaptionNoBorderBottomRightCaptionNameTagValue)
                        Case "quarterNoCaptionBorderTopLeft"
                            ' An empty caption tag makes insertQuarterPage skip both the caption
                            ' test and the caption paste, because "" > "" is False.
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterNoCaptionBorderIndex), My.Settings.quarterNoCaptionBorderTopLeftBodyNameTagValue, "")
                        Case "quarterNoCaptionBorderBottomLeft"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterNoCaptionBorderIndex), My.Settings.quarterNoCaptionBorderBottomLeftBodyNameTagValue, "")
                        Case "quarterNoCaptionBorderTopRight"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterNoCaptionBorderIndex), My.Settings.quarterNoCaptionBorderTopRightBodyNameTagValue, "")
                        Case "quarterNoCaptionBorderBottomRight"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterNoCaptionBorderIndex), My.Settings.quarterNoCaptionBorderBottomRightBodyNameTagValue, "")
                        Case "quarterNoCaptionNoBorderTopLeft"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterNoCaptionNoBorderIndex), My.Settings.quarterNoCaptionNoBorderTopLeftBodyNameTagValue, "")
                        Case "quarterNoCaptionNoBorderBottomLeft"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterNoCaptionNoBorderIndex), My.Settings.quarterNoCaptionNoBorderBottomLeftBodyNameTagValue, "")
                        Case "quarterNoCaptionNoBorderTopRight"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterNoCaptionNoBorderIndex), My.Settings.quarterNoCaptionNoBorderTopRightBodyNameTagValue, "")
                        Case "quarterNoCaptionNoBorderBottomRight"
                            insertQuarterPages(mst.CustomLayouts(My.Settings.layoutQuarterNoCaptionNoBorderIndex), My.Settings.quarterNoCaptionNoBorderBottomRightBodyNameTagValue, "")
                        Case Else
                    End Select
                Catch e As Exception
                    Try
                        ' A failure while logging is swallowed too, so no exception leaves the
                        ' ribbon callback.
                        .newLogWriter.writeEntry(MethodBase.GetCurrentMethod().Name, e.Message, e.StackTrace)
                    Catch ex As Exception
                    End Try
                Finally
                    ' Runs whether insertion succeeded, failed or matched no Id.
                    .myHelpers.registerUndo()
                End Try
            End With
        Else
            MsgBox(My.Resources.msgNoPresentationError)
        End If
    End Sub


    ''' <summary>
    ''' Packs the source layout and the two tags into insertPageArguments. Any exception here is
    ''' discarded without being logged.
    ''' </summary>
    Private Sub insertQuarterPages(ByVal whereToFound As PowerPoint.CustomLayout, ByVal whichBody As String, ByVal whichCaption As String)
        'where whichBody has to be taken
        Try
            Dim args As New insertPageArguments
            args.layout = whereToFound
            args.which = whichBody
            args.whichCaption = whichCaption
            insertQuarterPage(args)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Builds a private layout for the active slide. Order matters: the slide is switched to the
    ''' copy before anything is deleted or pasted, so only the copy is edited and other slides keep
    ''' the original layout.
    ''' </summary>
    Private Sub insertQuarterPage(ByVal arguments As insertPageArguments)
        Try
            Dim sld As PowerPoint.Slide
            Dim lyt As PowerPoint.CustomLayout
            Dim layoutsCount As Integer
            Dim shp As PowerPoint.Shape
            'with the model the only thing to do is to set CustomLayout property
            Try
                ' If the view has no slide, this throws and the outer Catch logs it.
                sld = Globals.ThisAddIn.Application.ActiveWindow.View.Slide
                If sld IsNot Nothing Then
                    ' If the wanted caption, or else the wanted body, is already on the slide's
                    ' layout, the layout is only reassigned to itself and nothing is copied. For
                    ' example, a caption variant whose caption tag is present stops here even when
                    ' its body shape is absent.
                    If arguments.whichCaption > "" And getShapeByNameTag(sld.CustomLayout, arguments.whichCaption) IsNot Nothing Then
                        'if a caption has to be added, and already exist on the layout, then do nothing
                        sld.CustomLayout = sld.CustomLayout
                    ElseIf getShapeByNameTag(sld.CustomLayout, arguments.which) IsNot Nothing Then
                        'if a shape has to be added, and already exist on the layout, then do nothing
                        sld.CustomLayout = sld.CustomLayout
                    Else
                        'otherwise duplicate the layout
                        lyt = sld.CustomLayout.Duplicate()
                        ' The new name is one past the number of layouts named "Layout…". With two
                        ' such layouts it becomes "Layout 3", and this prefix marks it for
                        ' removeNonUsedLayouts later.
                        layoutsCount = countLayouts(sld)
                        lyt.Name = "Layout " + (layoutsCount + 1).ToString()
                        ' The slide uses the copy from here on, so every deletion and paste below
                        ' touches only this slide's layout.
                        sld.CustomLayout = lyt
                        'delete the picture name from the layout
                        deleteShape(lyt, My.Settings.fullNameTagValue)
                        'these shape have to be eliminated from layout
                        'remove the other name when on left
                        If arguments.which.IndexOf("Left") > 0 Then
                            ' Removes each left half-page variant that could overlap a left
                            ' quarter. Tags absent from the layout are skipped silently by
                            ' deleteShape.
                            deleteShape(lyt, My.Settings.halfLeftCaptionNameTagValue)
                            deleteShape(lyt, My.Settings.halfLeftLineNameTagValue)
                            deleteShape(lyt, My.Settings.halfLeftNoTitleNoBorderNameTagValue)
                            deleteShape(lyt, My.Settings.halfLeftTitleBorderNameTagValue)
                            deleteShape(lyt, My.Settings.halfLeftTitleLineNameTagValue)
                            deleteShape(lyt, My.Settings.halfLeftTitleNoBorderNameTagValue)
                        End If
                        'same for the other when on right
                        If arguments.which.IndexOf("Right") > 0 Then
                            ' Same clean-up for the right half-page variants when the body tag
                            ' contains "Right" after its first character.
                            deleteShape(lyt, My.Settings.halfRightCaptionNameTagValue)
                            deleteShape(lyt, My.Settings.halfRightLineNameTagValue)
                            deleteShape(lyt, My.Settings.halfRightNoTitleNoBorderNameTagValue)
                            deleteShape(lyt, My.Settings.halfRightTitleBorderNameTagValue)
                            deleteShape(lyt, My.Settings.halfRightTitleLineNameTagValue)
                            deleteShape(lyt, My.Settings.halfRightTitleNoBorderNameTagValue)
                        End If
                        'first copy caption and paste it if necessary
                        If arguments.whichCaption > "" Then
                            ' The caption is read from the source layout in arguments.layout, not
                            ' from the slide's layout. It is pasted before the body, so the body
                            ' is added after it.
                            shp = getShapeByNameTag(arguments.layout, arguments.whichCaption)
                            If shp IsNot Nothing Then
                                Try
                                    shp.Copy()
                                    ' DoEvents runs between the clipboard copy and the paste. A
                                    ' failed caption paste is logged, and the body paste below is
                                    ' still attempted.
                                    System.Windows.Forms.Application.DoEvents()
                                    lyt.Shapes.Paste()
                                    System.Windows.Forms.Application.DoEvents()
                                Catch e As Exception
                                    Try
                                        Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod().Name, e.Message, e.StackTrace)
                                    Catch ex As Exception
                                    End Try
                                End Try
                            End If
                        End If
                        'then copy shape and paste it if necessary
                        shp = getShapeByNameTag(arguments.layout, arguments.which)
                        ' A body tag not found on the source layout leaves the copy with deletions
                        ' only, yet the reset and clean-up below still run.
                        If shp IsNot Nothing Then
                            Try
                                shp.Copy()
                                System.Windows.Forms.Application.DoEvents()
                                lyt.Shapes.Paste()
                                System.Windows.Forms.Application.DoEvents()
                            Catch e As Exception
                                Try
                                    Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod().Name, e.Message, e.StackTrace)
                                Catch ex As Exception
                                End Try
                            End Try
                        End If
                        'reset slide
                        resetSlide(sld)
                        'and remove unused layouts
                        removeNonUsedLayouts(sld.Design.SlideMaster)
                        ' Slide numbers are switched on only in this branch; the two reuse
                        ' branches above leave them as they were.
                        sld.HeadersFooters.SlideNumber.Visible = MsoTriState.msoTrue
                    End If
                End If
            Catch e As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod().Name, e.Message, e.StackTrace)
                Catch ex As Exception
                End Try
            End Try

        Finally
            ' Runs even when there is no slide. Together with the caller's Finally, one button
            ' click calls registerUndo twice.
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try

    End Sub

    ''' <summary>
    ''' Counts by name prefix only, so any layout whose name begins with "Layout", such as "Layout
    ''' 7" or "Layouts", is counted.
    ''' </summary>
    Friend Function countLayouts(ByVal sld As PowerPoint.Slide) As Integer
        countLayouts = 0
        For Each lyt As PowerPoint.CustomLayout In sld.Design.SlideMaster.CustomLayouts
            If lyt.Name.StartsWith("Layout") Then
                countLayouts = countLayouts + 1
            End If
        Next
    End Function

    ''' <summary>
    ''' A tag that is not present is a no-op. A failed delete is logged and does not stop the
    ''' caller's next deleteShape.
    ''' </summary>
    Private Sub deleteShape(ByVal cl As PowerPoint.CustomLayout, ByVal which As String)
        Try
            Dim shapeToDelete As PowerPoint.Shape = getShapeByNameTag(cl, which)
            If shapeToDelete IsNot Nothing Then
                shapeToDelete.Delete()
            End If
        Catch e As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod().Name, e.Message, e.StackTrace)
            Catch ex As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Three passes over the master: delete the "Layout…" layouts, move the survivors to the end,
    ''' then rename them in sequence.
    ''' </summary>
    Private Sub removeNonUsedLayouts(ByVal mst As PowerPoint.Master)
        Dim intLayoutsCount As Integer = mst.CustomLayouts.Count
        ' Runs backwards because each Delete shifts the indexes above it. With five layouts,
        ' deleting number 5 and then number 4 never disturbs the indexes still to be visited.
        For i As Integer = intLayoutsCount To 1 Step -1
            Try
                ' PowerPoint raises an error when deleting a layout that a slide still uses; this
                ' empty Catch absorbs it. Only unused "Layout…" layouts disappear, and the loop
                ' continues.
                If mst.CustomLayouts(i).Name.StartsWith("Layout") Then
                    mst.CustomLayouts(i).Delete()
                End If
            Catch ex As Exception
                Try
                Catch ex2 As Exception

                End Try
            End Try
        Next i
        'then renumber all layouts
        Try
            ' Each match is moved to the last position while scanning down from the end. This
            ' gathers them at the end but reverses their order: [Title, Layout 1, Layout 2]
            ' becomes [Title, Layout 2, Layout 1].
            For i As Integer = mst.CustomLayouts.Count To 1 Step -1
                If mst.CustomLayouts(i).Name.StartsWith("Layout") Then
                    mst.CustomLayouts(i).MoveTo(mst.CustomLayouts.Count)
                End If
            Next i
            ' All moves and renames share one Try, so an error stops the remaining steps and is
            ' logged once.
            Dim tempNumber As Integer = 1
            ' Renames by position so numbers run from 1 without gaps. In the example above, the
            ' old "Layout 2" becomes "Layout 1" and the old "Layout 1" becomes "Layout 2".
            For i As Integer = 1 To mst.CustomLayouts.Count
                If mst.CustomLayouts(i).Name.StartsWith("Layout") Then
                    mst.CustomLayouts(i).Name = "Layout " + tempNumber.ToString
                    tempNumber = tempNumber + 1
                End If
            Next i
        Catch e As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod().Name, e.Message, e.StackTrace)
            Catch ex As Exception
            End Try
        End Try
    End Sub

#End Region

#Region "special shapes"

    ''' <summary>
    ''' Four buttons map to setting tags; an unknown Id does nothing. Unlike the quarter-page path,
    ''' there is no view check here.
    ''' </summary>
    Sub insertSpecialShapeAction(ByVal c As IRibbonControl)
        Select Case c.Id
            Case "takeAwayBox"
                insertSpecialBasicShapes(My.Settings.takeAwayNameTagValue)
            Case "legend"
                insertSpecialBasicShapes(My.Settings.legendNameTagValue)
            Case "footnote"
                insertSpecialBasicShapes(My.Settings.footNoteNameTagValue)
            Case "reference"
                insertSpecialBasicShapes(My.Settings.referenceNameTagValue)
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Template check and optional warning, then insertion. With no active presentation,
    ''' ActivePresentation throws and the error is logged without inserting.
    ''' </summary>
    Private Sub insertSpecialBasicShapes(ByVal nameTagValue As String)
        Try
            Dim warningTest As Boolean
            warningTest = Globals.ThisAddIn.myHelpers.checkForCorrectTemplate(Globals.ThisAddIn.Application.ActivePresentation)
            If Globals.ThisAddIn.warningState = True And warningTest = False Then
                Dim warning As New designWarning
                ' The dialog is owned by the process main window, passed in through MyWin32Window.
                ' The label path shows the same dialog without an owner.
                warning.ShowDialog(New MyWin32Window(Diagnostics.Process.GetCurrentProcess().MainWindowHandle))
            End If
            insertSpecialShape(nameTagValue)
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch e As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Makes repeat clicks idempotent. If the slide already has a shape with the tag, only its
    ''' position and size are realigned to the source; otherwise the source shape is pasted. Text
    ''' and formatting of an existing shape are left unchanged.
    ''' </summary>
    Private Sub insertSpecialShape(ByVal nameTagValue As String)
        Try
            Dim sld As PowerPoint.Slide
            Dim originalShape As PowerPoint.Shape
            Dim resultShape As PowerPoint.Shape
            Try
                sld = Globals.ThisAddIn.Application.ActiveWindow.View.Slide
                If sld IsNot Nothing Then
                    ' The source is a fixed slide of the standard presentation chosen by
                    ' numberOfSlideWithNamedShapes. A tag absent there means nothing happens.
                    originalShape = getShapeByNameTag(Globals.ThisAddIn.standardPresentation.Slides(My.Settings.numberOfSlideWithNamedShapes), nameTagValue)
                    If originalShape IsNot Nothing Then
                        resultShape = getShapeByNameTag(sld, nameTagValue)
                        If resultShape IsNot Nothing Then
                            'if there is already a shape, then move it
                            resultShape.Top = originalShape.Top
                            ' Only the four geometry values are copied. For example, a legend
                            ' dragged to Left 500 snaps back to the source's Left.
                            resultShape.Left = originalShape.Left
                            resultShape.Width = originalShape.Width
                            resultShape.Height = originalShape.Height
                        Else
                            'if not then add it
                            originalShape.Copy()
                            ' DoEvents sits between the clipboard copy and the paste into the
                            ' active slide.
                            System.Windows.Forms.Application.DoEvents()
                            sld.Shapes.Paste()
                            System.Windows.Forms.Application.DoEvents()
                        End If
                    End If
                End If
            Catch e As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod().Name, e.Message, e.StackTrace)
                Catch ex As Exception
                End Try
            End Try
        Finally
            ' Runs even when the view has no slide or the source shape is not found.
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub

#End Region

#Region "labels"

    ''' <summary>
    ''' Six label buttons map to their setting tags; any other Id does nothing.
    ''' </summary>
    Sub insertLabelAction(ByVal c As IRibbonControl)
        Select Case c.Id
            Case "chapter"
                insertLabels(My.Settings.chapterNameTagValue)
            Case "subChapter"
                insertLabels(My.Settings.subChapterNameTagValue)
            Case "draft"
                insertLabels(My.Settings.draftNameTagValue)
            Case "confidential"
                insertLabels(My.Settings.confidentialNameTagValue)
            Case "sample"
                insertLabels(My.Settings.sampleNameTagValue)
            Case "backup"
                insertLabels(My.Settings.backupNameTagValue)
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Same flow as insertSpecialBasicShapes, except the warning dialog is shown without an owner
    ''' window.
    ''' </summary>
    Private Sub insertLabels(ByVal nameTagValue As String)
        Try
            Dim warningTest As Boolean
            warningTest = Globals.ThisAddIn.myHelpers.checkForCorrectTemplate(Globals.ThisAddIn.Application.ActivePresentation)
            If Globals.ThisAddIn.warningState = True And warningTest = False Then
                Dim warning As New designWarning
                warning.ShowDialog()
            End If
            insertLabel(nameTagValue)
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch e As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors insertSpecialShape, but takes the source shape from the slide at
    ''' numberOfSlideWithLabels. An existing label with the same tag is realigned rather than
    ''' duplicated.
    ''' </summary>
    Private Sub insertLabel(ByVal nameTagValue As String)
        Try
            Dim sld As PowerPoint.Slide
            Dim originalShape As PowerPoint.Shape
            Dim resultShape As PowerPoint.Shape
            Try
                sld = Globals.ThisAddIn.Application.ActiveWindow.View.Slide
                If sld IsNot Nothing Then
                    ' A tag missing from the label source slide leaves the active slide untouched.
                    originalShape = getShapeByNameTag(Globals.ThisAddIn.standardPresentation.Slides(My.Settings.numberOfSlideWithLabels), nameTagValue)
                    If originalShape IsNot Nothing Then
                        resultShape = getShapeByNameTag(sld, nameTagValue)
                        If resultShape IsNot Nothing Then
                            'if there is already a shape, then move it
                            resultShape.Top = originalShape.Top
                            ' Only position and size are synced; the existing label's text is
                            ' kept.
                            resultShape.Left = originalShape.Left
                            resultShape.Width = originalShape.Width
                            resultShape.Height = originalShape.Height
                        Else
                            'if not then add it
                            originalShape.Copy()
                            ' DoEvents sits between the clipboard copy and the paste into the
                            ' active slide.
                            System.Windows.Forms.Application.DoEvents()
                            sld.Shapes.Paste()
                            System.Windows.Forms.Application.DoEvents()
                        End If
                    End If
                End If
            Catch e As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod().Name, e.Message, e.StackTrace)
                Catch ex As Exception
                End Try
            End Try
        Finally
            ' registerUndo runs on every exit from this method.
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub

#End Region


End Class

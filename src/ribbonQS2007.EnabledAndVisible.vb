' Ribbon callbacks that decide, per control id, whether a PowerPoint ribbon control is enabled or
' visible. getEnabled first requires an active presentation. It then reads the active window's
' selection once and picks a rule by id: some controls are always on, while others depend on the
' selection type, the number of shapes, text frames or the AutoShape types selected. Any path that
' reaches the end without a Return, including an exception caught below, yields False, the Boolean
' default. getVisible ignores the selection and only hides two controls when the add-in's UI
' culture is not German.
Imports Microsoft.Office.Core
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Office.Tools.Ribbon
Imports System.Windows.Forms
Imports System.Configuration.Install
Imports Microsoft.Win32
Imports System.Drawing.Text

Partial Public Class ribbonQS2007
    Implements Microsoft.Office.Core.IRibbonExtensibility
#Region "getEnabled/getVisible - Callbacks"
    ''' <summary>
    ''' Returns True only where a Case explicitly returns it. Ids not listed reach Case Else and are
    ''' disabled.
    ''' </summary>
    Public Function getEnabled(ByVal c As Microsoft.Office.Core.IRibbonControl) As Boolean
        'Standard.
        If Globals.ThisAddIn.myHelpers.checkForActivePresentation() Then
            Try
                ' Read once before the Select so every Case works from the same selection. If
                ' reading the window or selection throws, the Catch swallows it and the function
                ' returns False.
                Dim selection As PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
                Select Case c.Id
                    ' These id groups need no particular selection and are enabled whenever a
                    ' presentation is active.
                    Case "slideBrowser", "agenda", "design"
                        Return True
                    Case "contentMenu", "labelsGallery", "textBoxesMenu", "formsMenu", "charts", "symbols", "symbolsD", "guideLines", "guideLinesD"
                        Return True
                    Case "myFormsMenu"
                        Return True
                    Case "plDe", "plAt", "plCh", "plUs", "plUk", "plFr"
                        Return True
                    Case "slDe", "slAt", "slCh", "slUs", "slUk", "slFr"
                        Return True
                    ' Enabled only when shapes are selected and the "name" tag begins with
                    ' "harvey". A name shorter than six characters makes Substring throw, which
                    ' the Catch turns into False. An empty name or a non-shape selection leaves
                    ' the Case with no Return, which also gives False.
                    Case "harveyPlus", "harveyMinus"
                        If selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                            If selection.ShapeRange.Tags.Item("name").ToString.Length > 0 Then
                                If selection.ShapeRange.Tags.Item("name").Substring(0, 6) = "harvey" Then Return True
                            End If
                        End If
                    ' Same test as the Case above, applied to the D variants of these ids.
                    Case "harveyPlusD", "harveyMinusD"
                        If selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                            If selection.ShapeRange.Tags.Item("name").ToString.Length > 0 Then
                                If selection.ShapeRange.Tags.Item("name").Substring(0, 6) = "harvey" Then Return True
                            End If
                        End If
                    ' Docking and size matching need at least two shapes: one selected shape gives
                    ' False, three give True. A text or slide selection skips the inner If and
                    ' ends as False.
                    Case "dockTop", "dockBottom", "dockLeft", "dockRight", "applyHeight", "applyWidth", "applyBoth", "dockTopD", "dockBottomD", "dockLeftD", "dockRightD", "applyHeightD", "applyWidthD", "applyBothD"
                        If selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                            If selection.ShapeRange.Count > 1 Then
                                Return True
                            Else
                                Return False
                            End If
                        End If
                    ' Exactly one shape must be selected. Multi-shape or non-shape selections give
                    ' False.
                    Case "shapeFinder", "shapeFinderD"
                        If selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                            If selection.ShapeRange.Count = 1 Then
                                Return True
                            Else
                                Return False
                            End If
                        End If
                    ' Enabled for a text selection. Also enabled for a shape selection whose
                    ' range, or whose child range, reports a text frame as msoTrue. Any other
                    ' selection type gives False.
                    Case "textFormatter", "textFormatterD", "lDe", "lCh", "lAt", "lUs", "lUk", "lFr"
                        If selection.Type = PowerPoint.PpSelectionType.ppSelectionText Then
                            Return True
                        ElseIf selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                            If selection.ShapeRange.HasTextFrame = Microsoft.Office.Core.MsoTriState.msoTrue Then
                                Return True
                            ElseIf selection.HasChildShapeRange Then
                                If selection.ChildShapeRange.HasTextFrame = Microsoft.Office.Core.MsoTriState.msoTrue Then
                                    Return True
                                End If
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    ' Any shape selection, whatever the count, enables duplication.
                    Case "duplicateShapes", "duplicateShapesD"
                        If selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                            Return True
                        Else
                            Return False
                        End If
                    Case "processArrows", "processArrowsD"
                        ' AndAlso means ShapeRange is only read once the selection is known to be
                        ' shapes. The range's AutoShapeType must then equal a plain rectangle.
                        If selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes AndAlso selection.ShapeRange.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle Then
                            Return True
                        Else
                            Return False
                        End If
                    Case "adjustArrow", "adjustArrowD"
                        If selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                            Dim sRange As PowerPoint.ShapeRange = selection.ShapeRange
                            Dim arrowResult As Boolean = False
                            ' Or accumulates over every selected shape, so one match is enough: a
                            ' rectangle plus a chevron gives True, while two rectangles give
                            ' False. The loop does not stop early after a match.
                            For Each sSh As PowerPoint.Shape In sRange
                                arrowResult = arrowResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeRightArrow)
                                arrowResult = arrowResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeLeftArrow)
                                arrowResult = arrowResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeUpArrow)
                                arrowResult = arrowResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeDownArrow)
                                arrowResult = arrowResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeLeftRightArrow)
                                arrowResult = arrowResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeUpDownArrow)
                                arrowResult = arrowResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeStripedRightArrow)
                                arrowResult = arrowResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeNotchedRightArrow)
                                ' Pentagon and chevron count as arrows here, alongside the arrow
                                ' types above.
                                arrowResult = arrowResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapePentagon)
                                arrowResult = arrowResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeChevron)
                            Next
                            If arrowResult Then
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    Case "adjustCorner", "adjustCornerD"
                        If selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                            Dim sRange As PowerPoint.ShapeRange = selection.ShapeRange
                            Dim cornerResult As Boolean = False
                            ' Uses the same any-match accumulation as the arrow check, over
                            ' rounded and snipped rectangle types. A plain rectangle alone gives
                            ' False.
                            For Each sSh As PowerPoint.Shape In sRange
                                cornerResult = cornerResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeRoundedRectangle)
                                cornerResult = cornerResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeSnip2SameRectangle)
                                cornerResult = cornerResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeSnip1Rectangle)
                                cornerResult = cornerResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeRound1Rectangle)
                                cornerResult = cornerResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeSnip2DiagRectangle)
                                cornerResult = cornerResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeRound2DiagRectangle)
                                cornerResult = cornerResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeRound2SameRectangle)
                                cornerResult = cornerResult Or (sSh.AutoShapeType = MsoAutoShapeType.msoShapeSnipRoundRectangle)
                            Next
                            If cornerResult Then
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    ' Unlisted ids are disabled.
                    Case Else
                        Return False
                End Select
            Catch ex As Exception
                ' The empty handler discards the exception. Control then leaves the If, and the
                ' function ends with its default False.
                Try
                Catch ex2 As Exception
                End Try
            End Try
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Visibility depends only on the control id and the UI culture, so it is not gated on an
    ''' active presentation.
    ''' </summary>
    Public Function getVisible(ByVal c As Microsoft.Office.Core.IRibbonControl) As Boolean
        'Standard.
        Select Case c.Id
            ' These two controls show only when the UI culture's two-letter ISO code is "de". For
            ' example, de-AT or de-CH also give "de", while en-US hides them.
            Case "knowHow", "qsgS1"
                If Globals.ThisAddIn.uiCulture.TwoLetterISOLanguageName = "de" Then
                    Return True
                Else
                    Return False
                End If
            ' Every other id is always visible.
            Case Else
                Return True
        End Select
    End Function
#End Region

End Class

' Ribbon callbacks for PowerPoint that act on the active window's selection. They dock shapes
' against the first item of the selected ShapeRange, copy its width or height to the others, step
' arrow-head angles and corner rounding through repeating cycles, and restyle text to match the
' slide master's body style. Each handler reads ActiveWindow.Selection, does its work only for a
' shape selection (or, for text formatting, a text selection), logs any exception through
' newLogWriter and calls registerUndo in its Finally block. adjustArrow and adjustCorner read the
' class fields counterForArrows and counterForCorners and advance them after every click, so
' repeated clicks give successive values. textFormatterAction sends each eligible shape to
' formatTextbox, which copies font, frame and per-paragraph settings from the master's body text
' style.
Imports Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports System.Reflection
Partial Public Class ribbonQS2007

    Implements Microsoft.Office.Core.IRibbonExtensibility

    ''' <summary>左側に整列</summary>
    ''' <param name="c"></param>
    Sub dockLeft(ByVal c As IRibbonControl)
        ' Item 1 of the ShapeRange is the anchor and never moves; the loop starts at 2, so a
        ' single selected shape leaves the loop empty.
        Try
            Dim s As PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            If s.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                Dim fSh As PowerPoint.Shape = s.ShapeRange.Item(1)
                For i = 2 To s.ShapeRange.Count
                    Dim myShape As PowerPoint.Shape = s.ShapeRange.Item(i)
                    ' Only Left changes, so the shape's right edge meets the anchor's left edge
                    ' and Top is kept; e.g. anchor Left 100 and own Width 30 give Left 70.
                    myShape.Left = fSh.Left - myShape.Width
                Next
            End If
        Catch ex As Exception
            ' The log call has its own Try so that a failure while logging cannot escape the
            ' Ribbon callback.
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try
        Finally
            ' This runs after success, after a logged exception, and also when the selection was
            ' not shapes.
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub
    ''' <summary>右側に整列</summary>
    ''' <param name="c"></param>
    Sub dockRight(ByVal c As IRibbonControl)
        Try
            Dim s As PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            If s.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                Dim fSh As PowerPoint.Shape = s.ShapeRange.Item(1)
                For i = 2 To s.ShapeRange.Count
                    Dim myShape As PowerPoint.Shape = s.ShapeRange.Item(i)
                    ' The anchor's right edge is used whatever the moved shape's width, so every
                    ' moved shape gets the same Left; e.g. anchor Left 100 and Width 50 give 150.
                    myShape.Left = fSh.Left + fSh.Width
                Next
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try
        Finally
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub
    ''' <summary>上側に整列</summary>
    ''' <param name="c"></param>
    Sub dockTop(ByVal c As IRibbonControl)
        Try
            Dim s As PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            If s.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                Dim fSh As PowerPoint.Shape = s.ShapeRange.Item(1)
                For i = 2 To s.ShapeRange.Count
                    Dim myShape As PowerPoint.Shape = s.ShapeRange.Item(i)
                    ' Each shape's own height is subtracted, so its bottom edge meets the anchor's
                    ' top; e.g. anchor Top 200 and Height 40 give Top 160.
                    myShape.Top = fSh.Top - myShape.Height
                Next
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try
        Finally
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub
    ''' <summary>下側に整列</summary>
    ''' <param name="c"></param>
    Sub dockBottom(ByVal c As IRibbonControl)
        Try
            Dim s As PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            If s.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                Dim fSh As PowerPoint.Shape = s.ShapeRange.Item(1)
                For i = 2 To s.ShapeRange.Count
                    Dim myShape As PowerPoint.Shape = s.ShapeRange.Item(i)
                    ' As in dockRight, only the anchor's size counts, so all moved shapes share
                    ' one Top: the anchor's bottom edge.
                    myShape.Top = fSh.Top + fSh.Height
                Next
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try
        Finally
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub
    ''' <summary>すべての選択オブジェクトの幅を統一</summary>
    ''' <param name="c"></param>
    Sub applyWidth(ByVal c As IRibbonControl)
        Try
            Dim s As PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            If s.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                Dim fSh As PowerPoint.Shape = s.ShapeRange.Item(1)
                ' For Each also visits item 1, which is given its own width and so stays the same.
                For Each myShape As PowerPoint.Shape In s.ShapeRange
                    myShape.Width = fSh.Width
                Next
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try
        Finally
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub
    ''' <summary>すべての選択オブジェクトの高さを統一</summary>
    ''' <param name="c"></param>
    Sub applyHeight(ByVal c As IRibbonControl)
        Try
            Dim s As PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            If s.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                Dim fSh As PowerPoint.Shape = s.ShapeRange.Item(1)
                For Each myShape As PowerPoint.Shape In s.ShapeRange
                    myShape.Height = fSh.Height
                Next
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try
        Finally
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub
    ''' <summary>すべての選択オブジェクトの幅と高さを統一</summary>
    ''' <param name="c"></param>
    Sub applyBoth(ByVal c As IRibbonControl)
        Try
            Dim s As PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            If s.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                Dim fSh As PowerPoint.Shape = s.ShapeRange.Item(1)
                For Each myShape As PowerPoint.Shape In s.ShapeRange
                    ' Width is set before Height for each shape, both taken from the anchor.
                    myShape.Width = fSh.Width
                    myShape.Height = fSh.Height
                Next
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try
        Finally
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub

    'ロスレス補正


    ''' <summary>矢印の角の修正</summary>
    ''' <param name="c"></param>
    Sub adjustArrow(ByVal c As IRibbonControl)
        Try
            Dim s As PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            If s.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                Dim sr As PowerPoint.ShapeRange = s.ShapeRange
                For Each myShape As PowerPoint.Shape In sr
                    ' The shape is changed only if its AutoShapeType is one of the types listed
                    ' below, each of which has a case in the Select below.
                    Dim condition As Boolean = False
                    With myShape
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeRightArrow
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeLeftArrow
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeUpArrow
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeDownArrow
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeLeftRightArrow
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeUpDownArrow
                        ' Striped and notched right arrows are handled together with the right
                        ' arrows in the Select below.
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeStripedRightArrow
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeNotchedRightArrow
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapePentagon
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeChevron
                    End With

                    If condition Then
                        Dim w = myShape.Width
                        Dim h = myShape.Height

                        ' angles(counterForArrows) * PI / 360 is half the angle, in radians, so
                        ' each formula uses tan(θ/2) for the angle value θ stored at the current
                        ' counter index.
                        Select Case myShape.AutoShapeType
                            Case MsoAutoShapeType.msoShapeRightArrow, MsoAutoShapeType.msoShapeLeftArrow, MsoAutoShapeType.msoShapeStripedRightArrow, MsoAutoShapeType.msoShapeNotchedRightArrow, MsoAutoShapeType.msoShapeLeftRightArrow
                                If w > h Then
                                    ' For a shape wider than tall, the value depends only on the
                                    ' angle, 0.5 / tan(θ/2); e.g. θ = 90 gives tan 45° = 1 and a
                                    ' value of 0.5.
                                    myShape.Adjustments.Item(2) = 0.5 / Math.Tan(angles(counterForArrows) * Math.PI / 360.0)
                                Else
                                    ' When the shape is not wider than tall, the value is scaled
                                    ' by h/w, and CInt rounds the angle to a whole number in this
                                    ' branch only; e.g. h 100, w 50, θ 90 give 100 / (2 * 50 * 1)
                                    ' = 1.
                                    myShape.Adjustments.Item(2) = h / (2 * w * Math.Tan(CInt(angles(counterForArrows)) * Math.PI / 360.0))
                                End If
                            ' For vertical arrows the roles of width and height are swapped: the
                            ' plain formula is used when the shape is taller than wide.
                            Case MsoAutoShapeType.msoShapeUpArrow, MsoAutoShapeType.msoShapeDownArrow, MsoAutoShapeType.msoShapeUpDownArrow
                                If w < h Then
                                    myShape.Adjustments.Item(2) = 0.5 / Math.Tan(angles(counterForArrows) * Math.PI / 360.0)
                                Else
                                    ' Mirror of the horizontal case with w and h exchanged; e.g. w
                                    ' 100, h 50, θ 90 give 1.
                                    myShape.Adjustments.Item(2) = w / (2 * h * Math.Tan(CInt(angles(counterForArrows)) * Math.PI / 360.0))
                                End If
                            ' Pentagon and chevron use the same formulas as the right arrows but
                            ' write to adjustment 1 instead of 2.
                            Case MsoAutoShapeType.msoShapePentagon, MsoAutoShapeType.msoShapeChevron
                                If w > h Then
                                    myShape.Adjustments.Item(1) = 0.5 / Math.Tan(angles(counterForArrows) * Math.PI / 360.0)
                                Else
                                    myShape.Adjustments.Item(1) = h / (2 * w * Math.Tan(CInt(angles(counterForArrows)) * Math.PI / 360.0))
                                End If
                        End Select
                    End If
                Next
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try
        Finally
            Globals.ThisAddIn.myHelpers.registerUndo()
            ' Invalidating both controls makes the ribbon call their callbacks again, so anything
            ' they show from the counter can be refreshed.
            ribbon.InvalidateControl("adjustArrow")
            ribbon.InvalidateControl("adjustArrowD")
            ' The counter is read before it is advanced, so it runs 0, 1, 2, 3, 4 and then back to
            ' 0; a value of 4 is used once and then reset. A negative value is also reset to 0,
            ' which keeps the index inside 0 to 4 for the next click.
            If counterForArrows > 3 Or counterForArrows < 0 Then
                counterForArrows = 0
            Else : counterForArrows += 1
            End If
        End Try
    End Sub
    ''' <summary>角丸四角形の隅の丸め</summary>
    ''' <param name="c"></param>
    Sub adjustCorner(ByVal c As IRibbonControl)
        Try
            Dim s As PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            If s.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                Dim sr As PowerPoint.ShapeRange = s.ShapeRange
                For Each myShape As PowerPoint.Shape In sr
                    Dim condition As Boolean = False
                    With myShape
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeRoundedRectangle
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeSnip2SameRectangle
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeSnip1Rectangle
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeRound1Rectangle
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeSnip2DiagRectangle
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeRound2DiagRectangle
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeRound2SameRectangle
                        condition = condition Or .AutoShapeType = MsoAutoShapeType.msoShapeSnipRoundRectangle
                    End With

                    ' Only shapes whose AutoShapeType is one of the rounded or snipped rectangle
                    ' types listed above get new adjustment values; all other selected shapes are
                    ' left unchanged.
                    If condition Then
                        Try
                            ' The value is the counter times 0.1, so successive clicks give 0,
                            ' 0.1, and so on up to 0.6.
                            myShape.Adjustments.Item(1) = counterForCorners * 0.1
                        Catch

                        End Try
                        ' Each adjustment is set in its own Try, so a shape with fewer adjustments
                        ' still keeps its first value, and the loop goes on to the next shape.
                        Try
                            myShape.Adjustments.Item(2) = counterForCorners * 0.1
                        Catch
                        End Try
                    End If
                Next
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try
        Finally
            Globals.ThisAddIn.myHelpers.registerUndo()
            ' The counter runs 0 through 6 and then returns to 0: at 6 the test is true, while at
            ' 5 it still increments. Out-of-range values reset to 0.
            If counterForCorners > 5 Or counterForCorners < 0 Then
                counterForCorners = 0
            Else : counterForCorners += 1
            End If
        End Try
    End Sub

    ''' <summary>テキストフレームの書式をマスターのテキストボックスの書式に合わせる。</summary>
    ''' <param name="c"></param>
    Sub textFormatterAction(ByVal c As IRibbonControl)
        ' When no presentation is active, nothing is read, changed or logged, and registerUndo is
        ' not called.
        If Globals.ThisAddIn.myHelpers.checkForActivePresentation() Then


            Dim s As PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            Dim sh As PowerPoint.Shape



            Try
                If s.Type = Microsoft.Office.Interop.PowerPoint.PpSelectionType.ppSelectionShapes Then
                    ' Each selected shape is checked by its own type, so a selection that mixes
                    ' types still formats every shape of these types.
                    For Each sh In s.ShapeRange
                        If sh.Type = Microsoft.Office.Core.MsoShapeType.msoAutoShape Or sh.Type = Microsoft.Office.Core.MsoShapeType.msoTextBox Or sh.Type = Microsoft.Office.Core.MsoShapeType.msoPlaceholder Then
                            formatTextbox(sh, Globals.ThisAddIn.Application.ActivePresentation)
                        End If
                    Next
                    ' ShapeRange.Type is the group type only when the whole range reports it, and
                    ' the group shapes themselves fail the type test in the loop above, so their
                    ' inner shapes are reached only through GroupItems here.
                    If s.ShapeRange.Type = Microsoft.Office.Core.MsoShapeType.msoGroup Then
                        'グループ化両タグの選択は解除される。
                        For Each sh In s.ShapeRange.GroupItems
                            If sh.Type = Microsoft.Office.Core.MsoShapeType.msoAutoShape Or sh.Type = Microsoft.Office.Core.MsoShapeType.msoTextBox Or sh.Type = Microsoft.Office.Core.MsoShapeType.msoPlaceholder Then
                                formatTextbox(sh, Globals.ThisAddIn.Application.ActivePresentation)
                            End If
                        Next
                    End If
                End If
                If s.Type = PowerPoint.PpSelectionType.ppSelectionText Then
                    Dim txtFrame As PowerPoint.TextFrame
                    ' For a text selection, the owning shape is found in two steps, from the
                    ' TextRange to its TextFrame and then to that frame's Shape.
                    txtFrame = TryCast(s.TextRange.Parent, PowerPoint.TextFrame)
                    sh = TryCast(txtFrame.Parent, PowerPoint.Shape)
                    ' Placeholders are accepted here as in the shape branch.
                    If sh.Type = Microsoft.Office.Core.MsoShapeType.msoAutoShape Or sh.Type = Microsoft.Office.Core.MsoShapeType.msoTextBox Or sh.Type = Microsoft.Office.Core.MsoShapeType.msoPlaceholder Then
                        formatTextbox(sh, Globals.ThisAddIn.Application.ActivePresentation)
                    End If
                End If
            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch
                End Try
            Finally
                Globals.ThisAddIn.myHelpers.registerUndo()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Takes its styles from the master's body text style (ppBodyStyle), so title and other text
    ''' styles are never applied. Any error is logged and not passed back, so the calling handler
    ''' goes on to the next shape.
    ''' </summary>
    Private Sub formatTextbox(ByVal sh As PowerPoint.Shape, ByVal pres As PowerPoint.Presentation)
        Try
            Dim master As PowerPoint.Master = pres.SlideMaster
            Dim txtStyles As PowerPoint.TextStyle = master.TextStyles(PowerPoint.PpTextStyleType.ppBodyStyle)


            ' The frame-level font is set first from the style's base font; the paragraph loop
            ' below then sets most of these properties again per indent level.
            With sh.TextFrame.TextRange.Font
                .Name = txtStyles.TextFrame.TextRange.Font.Name
                .Size = txtStyles.TextFrame.TextRange.Font.Size
                .Bold = txtStyles.TextFrame.TextRange.Font.Bold
                .Italic = txtStyles.TextFrame.TextRange.Font.Italic
                .Underline = txtStyles.TextFrame.TextRange.Font.Underline
                .Shadow = txtStyles.TextFrame.TextRange.Font.Shadow
                .Emboss = txtStyles.TextFrame.TextRange.Font.Emboss
                .BaselineOffset = txtStyles.TextFrame.TextRange.Font.BaselineOffset
                .AutoRotateNumbers = txtStyles.TextFrame.TextRange.Font.AutoRotateNumbers
                ' The theme colour index is copied rather than an RGB value, so the text follows
                ' the presentation's theme colour.
                .Color.ObjectThemeColor = txtStyles.TextFrame.TextRange.Font.Color.ObjectThemeColor
            End With

            ' Anchoring, word wrap, margins and orientation come from the style's own TextFrame,
            ' not from any indent level.
            With sh.TextFrame
                .HorizontalAnchor = txtStyles.TextFrame.HorizontalAnchor
                .VerticalAnchor = txtStyles.TextFrame.VerticalAnchor
                .WordWrap = txtStyles.TextFrame.WordWrap
            End With

            With sh
                .TextFrame.MarginLeft = txtStyles.TextFrame.MarginLeft
                .TextFrame.MarginRight = txtStyles.TextFrame.MarginRight
                .TextFrame.MarginTop = txtStyles.TextFrame.MarginTop
                .TextFrame.MarginBottom = txtStyles.TextFrame.MarginBottom
                .TextFrame.Orientation = txtStyles.TextFrame.Orientation
            End With
            ' Paragraphs(-1, -1) returns every paragraph of the range, so each paragraph is styled
            ' from Levels(IndentLevel) and keeps the look of its own level.
            For Each pGraph As PowerPoint.TextRange In sh.TextFrame.TextRange.Paragraphs(-1, -1)
                With pGraph
                    ' IndentLevel is read again on each line, so all values for one paragraph come
                    ' from the same level as long as the level does not change in between.
                    .ParagraphFormat.Alignment = txtStyles.Levels(.IndentLevel).ParagraphFormat.Alignment
                    .Font.Name = txtStyles.Levels(.IndentLevel).Font.Name
                    .Font.Size = txtStyles.Levels(.IndentLevel).Font.Size
                    .Font.Bold = txtStyles.Levels(.IndentLevel).Font.Bold
                    .Font.Italic = txtStyles.Levels(.IndentLevel).Font.Italic
                    .Font.Underline = txtStyles.Levels(.IndentLevel).Font.Underline
                    .Font.Shadow = txtStyles.Levels(.IndentLevel).Font.Shadow
                    .Font.Emboss = txtStyles.Levels(.IndentLevel).Font.Emboss
                    .Font.BaselineOffset = txtStyles.Levels(.IndentLevel).Font.BaselineOffset
                    .Font.Color.ObjectThemeColor = txtStyles.Levels(.IndentLevel).Font.Color.ObjectThemeColor
                    .ParagraphFormat.LineRuleAfter = txtStyles.Levels(.IndentLevel).ParagraphFormat.LineRuleAfter
                    .ParagraphFormat.LineRuleBefore = txtStyles.Levels(.IndentLevel).ParagraphFormat.LineRuleBefore
                    .ParagraphFormat.LineRuleWithin = txtStyles.Levels(.IndentLevel).ParagraphFormat.LineRuleWithin
                    .ParagraphFormat.SpaceAfter = txtStyles.Levels(.IndentLevel).ParagraphFormat.SpaceAfter
                    .ParagraphFormat.SpaceBefore = txtStyles.Levels(.IndentLevel).ParagraphFormat.SpaceBefore
                    .ParagraphFormat.SpaceWithin = txtStyles.Levels(.IndentLevel).ParagraphFormat.SpaceWithin

                    ' UseTextColor is set before the bullet's RGB colour, and both are copied from
                    ' the paragraph's level.
                    With .ParagraphFormat.Bullet
                        .UseTextColor = txtStyles.Levels(pGraph.IndentLevel).ParagraphFormat.Bullet.UseTextColor
                        .Font.Color.RGB = txtStyles.Levels(pGraph.IndentLevel).ParagraphFormat.Bullet.Font.Color.RGB
                    End With
                    ' The bullet's font, character, relative size and visibility are copied from
                    ' the style; Visible is set last, after the other bullet settings.
                    With pGraph.ParagraphFormat.Bullet
                        .Font.Name = txtStyles.Levels(pGraph.IndentLevel).ParagraphFormat.Bullet.Font.Name
                        .Character = txtStyles.Levels(pGraph.IndentLevel).ParagraphFormat.Bullet.Character
                        .RelativeSize = txtStyles.Levels(pGraph.IndentLevel).ParagraphFormat.Bullet.RelativeSize
                        .Visible = txtStyles.Levels(pGraph.IndentLevel).ParagraphFormat.Bullet.Visible
                    End With

                End With
            Next

            ' Application.Run calls the macro modTest.rulers in the presentation named by
            ' standardPresentation, joined by "!". It runs once for each formatted shape, and only
            ' if every step above succeeded, because an earlier exception jumps to the Catch.
            Globals.ThisAddIn.Application.Run(Globals.ThisAddIn.standardPresentation.Name & "!modTest.rulers")
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try

        End Try
    End Sub

End Class

' Ribbon callbacks for a PowerPoint add-in: toggle buttons for the charts, symbols and
' duplicate-objects task panes, guide lines on every slide layout, selecting similar shapes, and
' stepping Harvey balls up or down. The task pane toggles share the pane objects and "pressed"
' flags on Globals.ThisAddIn: each getter reports the pane's visibility combined with its flag,
' and each press handler removes the old pane before it creates a new one or clears the flag.
' Guide lines and Harvey balls are not drawn here; they are copied through the clipboard from
' tagged shapes on numbered slides of Globals.ThisAddIn.standardPresentation. Every handler that
' edits slides ends in a Finally that calls myHelpers.registerUndo, so that call runs whether or
' not the edit failed.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports Microsoft.Office.Core
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.PowerPoint
Imports System.Security.Permissions
Imports Office = Microsoft.Office.Core

Partial Public Class ribbonQS2007
    Implements Office.IRibbonExtensibility


#Region "Show/hide dialog"

    ''' <summary>
    ''' The button shows as pressed only when the pane exists, is visible and ctpChartsPressed is
    ''' set, so a pane the user closed with its own close box turns the button off. Any exception
    ''' reads as not pressed.
    ''' </summary>
    Public Function getPressedCharts(ByVal c As Office.IRibbonControl) As Boolean
        Try
            If Globals.ThisAddIn.ctpCharts IsNot Nothing Then
                Return Globals.ThisAddIn.ctpCharts.Visible And Globals.ThisAddIn.ctpChartsPressed
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Pressing always rebuilds the pane rather than showing an existing one. The new pane is
    ''' assigned in the Finally, so a failure while removing the old pane is logged but still leads
    ''' to a fresh pane and a set flag.
    ''' </summary>
    Public Sub pressCharts(ByVal c As Office.IRibbonControl, ByVal pressed As Boolean)
        If pressed Then
            Try
                If Globals.ThisAddIn.ctpCharts IsNot Nothing Then Globals.ThisAddIn.removeCtp(Globals.ThisAddIn.ctpCharts)
            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch inner_ex As Exception
                End Try
            Finally
                Globals.ThisAddIn.ctpCharts = Globals.ThisAddIn.createCtpCharts(250, True)
                Globals.ThisAddIn.ctpChartsPressed = True
            End Try
        Else
            ' Unpressing removes the pane but leaves the field pointing at the removed object;
            ' getPressedCharts then depends on the flag, which the Finally always clears.
            Try
                If Globals.ThisAddIn.ctpCharts IsNot Nothing Then Globals.ThisAddIn.removeCtp(Globals.ThisAddIn.ctpCharts)
            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch inner_ex As Exception
                End Try
            Finally
                Globals.ThisAddIn.ctpChartsPressed = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same rule as getPressedCharts, applied to the symbols pane and ctpSymbolsPressed.
    ''' </summary>
    Public Function getPressedSymbols(ByVal c As Office.IRibbonControl) As Boolean
        Try
            If Globals.ThisAddIn.ctpSymbols IsNot Nothing Then
                Return Globals.ThisAddIn.ctpSymbols.Visible And Globals.ThisAddIn.ctpSymbolsPressed
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mirrors pressCharts for the symbols pane: remove any existing pane, then create a new one
    ''' with the arguments 250 and True in the Finally, or only clear the flag when unpressed.
    ''' </summary>
    Public Sub pressSymbols(ByVal c As Office.IRibbonControl, ByVal pressed As Boolean)
        If pressed Then
            Try
                If Globals.ThisAddIn.ctpSymbols IsNot Nothing Then Globals.ThisAddIn.removeCtp(Globals.ThisAddIn.ctpSymbols)
            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch inner_ex As Exception
                End Try
            Finally
                Globals.ThisAddIn.ctpSymbols = Globals.ThisAddIn.createCtpSymbols(250, True)
                Globals.ThisAddIn.ctpSymbolsPressed = True
            End Try
        Else
            Try
                If Globals.ThisAddIn.ctpSymbols IsNot Nothing Then Globals.ThisAddIn.removeCtp(Globals.ThisAddIn.ctpSymbols)
            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch inner_ex As Exception
                End Try
            Finally
                Globals.ThisAddIn.ctpSymbolsPressed = False
            End Try
        End If
    End Sub

#End Region

#Region "guide lines"

    ''' <summary>
    ''' Judges the toggle state from the first custom layout of the active presentation's slide
    ''' master only, looking for a shape tagged with the literal "guideLines". No active
    ''' presentation, a missing shape or any exception all give False.
    ''' </summary>
    Public Function buttonGuideLinesPressed(ByVal control As Office.IRibbonControl) As Boolean
        Dim guideShape As Shape
        Try
            If Globals.ThisAddIn.myHelpers.checkForActivePresentation Then
                ' Layouts of other designs are not checked, so the button reflects design one even
                ' when guideLinesShowHide changed several designs.
                guideShape = getShapeByNameTag(Globals.ThisAddIn.Application.ActivePresentation.SlideMaster.CustomLayouts.Item(1), "guideLines")
                If guideShape IsNot Nothing AndAlso guideShape.Visible = MsoTriState.msoTrue Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Packs the ribbon arguments into a showGuideLinesArguments object for guideLinesShowHide.
    ''' Exceptions that escape are dropped without logging.
    ''' </summary>
    Public Sub guideLinesShowHideAction(ByVal control As Office.IRibbonControl, ByVal pressed As Boolean)
        Try
            Dim arguments As New showGuideLinesArguments
            arguments.control = control
            arguments.pressed = pressed
            guideLinesShowHide(arguments)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Visits every custom layout of every design. A layout without the tagged shape gets a pasted
    ''' copy from the standard presentation; a layout that has one gets it moved to the top-left
    ''' corner. In both cases the visibility is set to the button state.
    ''' </summary>
    Private Sub guideLinesShowHide(ByVal arguments As showGuideLinesArguments)
        If Globals.ThisAddIn.myHelpers.checkForActivePresentation Then
            Try
                For Each design As Design In Globals.ThisAddIn.Application.ActivePresentation.Designs

                    Try
                        ' An exception inside one design stops the remaining layouts of that
                        ' design; it is logged and the outer loop moves on to the next design.
                        For Each cl As CustomLayout In design.SlideMaster.CustomLayouts

                            Dim s As Shape = getShapeByNameTag(cl, My.Settings.guidLinesShapeNameTagValue)

                            ' If the template slide also lacks the tagged shape, the layout is
                            ' left unchanged and nothing is logged.
                            If s Is Nothing Then
                                ' shape not yet on custom layout
                                Dim source As Shape = getShapeByNameTag(Globals.ThisAddIn.standardPresentation.Slides(My.Settings.numberOfSlideWithGuideLines), My.Settings.guidLinesShapeNameTagValue)
                                If source IsNot Nothing Then
                                    source.Copy()
                                    System.Windows.Forms.Application.DoEvents()
                                    ' Paste returns the new shapes as a ShapeRange, which is
                                    ' raised to the top of the layout's z-order so slide content
                                    ' does not hide the guide lines.
                                    Dim l As ShapeRange = cl.Shapes.Paste
                                    System.Windows.Forms.Application.DoEvents()
                                    l.ZOrder(Office.MsoZOrderCmd.msoBringToFront)
                                    ' With Option Strict Off the Boolean converts implicitly: True
                                    ' becomes -1, which equals msoTrue, and False becomes 0, which
                                    ' equals msoFalse.
                                    l.Visible = arguments.pressed
                                End If
                            Else
                                ' shape already on layout
                                System.Windows.Forms.Application.DoEvents()
                                s.Top = 0
                                s.Left = 0
                                s.Visible = arguments.pressed
                            End If

                        Next
                    Catch ex As Exception
                        Try
                            Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                        Catch inner_ex As Exception
                        End Try

                    Finally
                        ' Runs once per design, even when that design failed. For each pane in
                        ' slide view the zoom is lowered by one and raised by one, so the net zoom
                        ' is unchanged and the window has to lay out the view again.
                        For Each pane As Pane In Globals.ThisAddIn.Application.ActiveWindow.Panes
                            Try
                                If pane.ViewType = PpViewType.ppViewSlide Then
                                    Globals.ThisAddIn.Application.ActiveWindow.View.Zoom = Globals.ThisAddIn.Application.ActiveWindow.View.Zoom - 1
                                    Globals.ThisAddIn.Application.ActiveWindow.View.Zoom = Globals.ThisAddIn.Application.ActiveWindow.View.Zoom + 1
                                End If
                            Catch ex As Exception
                                Try
                                    Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                                Catch inner_ex As Exception
                                End Try
                            End Try
                        Next
                    End Try

                Next
            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch inner_ex As Exception
                End Try
            Finally
                Globals.ThisAddIn.myHelpers.registerUndo()
            End Try
        End If
    End Sub


#End Region

#Region "shape finder"

    ''' <summary>
    ''' Selects every shape on the current slide that is like the selected one. The selected shape
    ''' matches itself, so it stays in the new selection. Nothing happens unless shapes are
    ''' selected.
    ''' </summary>
    Public Sub shapeFinder(ByVal c As Office.IRibbonControl)
        Try
            If Globals.ThisAddIn.Application.ActiveWindow.Selection.Type = PpSelectionType.ppSelectionShapes Then
                Dim selectedShape As ShapeRange = Globals.ThisAddIn.Application.ActiveWindow.Selection.ShapeRange
                Dim listShapesFound As New ArrayList
                Dim s As Slide = Globals.ThisAddIn.Application.ActiveWindow.View.Slide
                findSimilarShapes(s.Shapes, selectedShape, listShapesFound)
                ' Range is built from shape names, and Select with msoTrue replaces the current
                ' selection. If findSimilarShapes stopped early, only the names collected so far
                ' are selected.
                s.Shapes.Range(listShapesFound.ToArray).Select(MsoTriState.msoTrue)
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch inner_ex As Exception
            End Try
        Finally
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub

    ''' <summary>
    ''' Appends the names of matching shapes to listShapesFound, which the caller owns. Shapes match
    ''' when their Type is equal; for AutoShapes the AutoShapeType must also be equal, so a
    ''' rectangle does not match an oval. Shapes of other types match on Type alone, so any two
    ''' pictures match.
    ''' </summary>
    Private Sub findSimilarShapes(ByVal shs As Shapes, ByVal selectedShape As ShapeRange, ByVal listShapesFound As ArrayList)
        Try
            For Each sh As Shape In shs
                If sh.Type = selectedShape.Type Then
                    If selectedShape.Type = MsoShapeType.msoAutoShape Then
                        If sh.AutoShapeType = selectedShape.AutoShapeType Then
                            listShapesFound.Add(sh.Name)
                        End If

                    Else
                        listShapesFound.Add(sh.Name)

                    End If
                End If
            Next
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch inner_ex As Exception
            End Try
        End Try
    End Sub

#End Region

#Region "duplicate objects"

    ''' <summary>
    ''' Same rule as getPressedCharts, applied to the duplicate-objects pane and its flag.
    ''' </summary>
    Public Function getPressedDuplicateShapes(ByVal c As Office.IRibbonControl) As Boolean
        Try
            If Globals.ThisAddIn.ctpDuplicateShapes IsNot Nothing Then
                Return Globals.ThisAddIn.ctpDuplicateShapes.Visible And Globals.ThisAddIn.ctpDuplicateShapesPressed
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mirrors pressCharts, but the pane comes from createCtpDuplicateObjects and is stored in
    ''' ctpDuplicateShapes.
    ''' </summary>
    Public Sub pressDuplicateShapes(ByVal c As Office.IRibbonControl, ByVal pressed As Boolean)
        If pressed Then
            Try
                If Globals.ThisAddIn.ctpDuplicateShapes IsNot Nothing Then Globals.ThisAddIn.removeCtp(Globals.ThisAddIn.ctpDuplicateShapes)
            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch inner_ex As Exception
                End Try
            Finally
                Globals.ThisAddIn.ctpDuplicateShapes = Globals.ThisAddIn.createCtpDuplicateObjects(250, True)
                Globals.ThisAddIn.ctpDuplicateShapesPressed = True
            End Try
        Else
            Try
                If Globals.ThisAddIn.ctpDuplicateShapes IsNot Nothing Then Globals.ThisAddIn.removeCtp(Globals.ThisAddIn.ctpDuplicateShapes)
            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch inner_ex As Exception
                End Try
            Finally
                Globals.ThisAddIn.ctpDuplicateShapesPressed = False
            End Try
        End If
    End Sub

#End Region

#Region "Harvey balls"

    ''' <summary>
    ''' Steps a selected Harvey ball one level up. The selection's "name" tag must start with
    ''' harveyNameTagStart. The tag value is mapped to the next setting, so a ball tagged with
    ''' harvey3NameTagValue is replaced by the harvey4 template. A ball at harvey8 matches no case
    ''' and stays as it is.
    ''' </summary>
    Public Sub harveyPlus(ByVal c As Office.IRibbonControl)
        Try
            Dim s As Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            If s.Type = PpSelectionType.ppSelectionShapes Then
                Dim sl As Slide = Globals.ThisAddIn.Application.ActiveWindow.View.Slide
                ' Reading the tag of a range that holds more than one shape can throw; the
                ' exception is logged and no shape changes.
                If s.ShapeRange.Tags.Item("name").StartsWith(My.Settings.harveyNameTagStart) Then
                    Dim actualHarveyBall As ShapeRange = s.ShapeRange
                    Dim newHarveyBall As Shape = Nothing
                    Select Case actualHarveyBall.Tags.Item("name").ToString
                        Case My.Settings.harvey0NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey1NameTagValue)
                        Case My.Settings.harvey1NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey2NameTagValue)
                        Case My.Settings.harvey2NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey3NameTagValue)
                        Case My.Settings.harvey3NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey4NameTagValue)
                        Case My.Settings.harvey4NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey5NameTagValue)
                        Case My.Settings.harvey5NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey6NameTagValue)
                        Case My.Settings.harvey6NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey7NameTagValue)
                        Case My.Settings.harvey7NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey8NameTagValue)
                    End Select
                End If
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch inner_ex As Exception
            End Try
        Finally
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub

    ''' <summary>
    ''' The reverse of harveyPlus: each level is replaced by the one below it, for example harvey5
    ''' becomes harvey4. A ball at harvey0 matches no case and stays as it is.
    ''' </summary>
    Public Sub harveyMinus(ByVal c As Office.IRibbonControl)
        Try
            Dim s As Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            If s.Type = PpSelectionType.ppSelectionShapes Then
                Dim sl As Slide = Globals.ThisAddIn.Application.ActiveWindow.View.Slide
                If s.ShapeRange.Tags.Item("name").StartsWith(My.Settings.harveyNameTagStart) Then
                    Dim actualHarveyBall As ShapeRange = s.ShapeRange
                    Dim newHarveyBall As Shape = Nothing
                    Select Case actualHarveyBall.Tags.Item("name").ToString
                        Case My.Settings.harvey1NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey0NameTagValue)
                        Case My.Settings.harvey2NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey1NameTagValue)
                        Case My.Settings.harvey3NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey2NameTagValue)
                        Case My.Settings.harvey4NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey3NameTagValue)
                        Case My.Settings.harvey5NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey4NameTagValue)
                        Case My.Settings.harvey6NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey5NameTagValue)
                        Case My.Settings.harvey7NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey6NameTagValue)
                        Case My.Settings.harvey8NameTagValue
                            replaceHarveyBalls(actualHarveyBall, My.Settings.harvey7NameTagValue)
                    End Select
                End If
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch inner_ex As Exception
            End Try
        Finally
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub

    ''' <summary>
    ''' Packs the shape to replace and the target tag value into a replaceHarveyBallArguments object
    ''' for replaceharveyBall. Exceptions that escape are dropped without logging.
    ''' </summary>
    Private Sub replaceHarveyBalls(ByVal whichOne As ShapeRange, ByVal withOne As String)
        Try
            Dim arg As New replaceHarveyBallArguments
            arg.whichOne = whichOne
            arg.withOne = withOne
            replaceharveyBall(arg)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies the template tagged withOne from the standard presentation's Harvey ball slide,
    ''' pastes it onto the slide that holds the old ball, gives it the old ball's size and position,
    ''' deletes the old ball and selects the new one.
    ''' </summary>
    Private Sub replaceharveyBall(ByVal arguments As replaceHarveyBallArguments)
        Try
            ' copy new shape
            Dim newHarveyBall As Shape = getShapeByNameTag(Globals.ThisAddIn.standardPresentation.Slides.Item(My.Settings.numberOfSlideWithHarveyBalls), arguments.withOne)
            ' The template is hidden while it is copied, so the pasted copy arrives hidden and is
            ' only shown once it sits in place. The template is made visible again straight after
            ' copying.
            newHarveyBall.Visible = MsoTriState.msoFalse
            newHarveyBall.Copy()
            ' in order to allow clipboard to update
            System.Windows.Forms.Application.DoEvents()
            newHarveyBall.Visible = MsoTriState.msoTrue
            ' paste new shape from clipboard
            Dim s As Slide = arguments.whichOne.Parent
            Dim added As ShapeRange = s.Shapes.Paste
            ' in order to allow clipboard to update
            System.Windows.Forms.Application.DoEvents()
            ' set correct values
            added.Width = arguments.whichOne.Width
            ' Width, height, top and left are all read from the old ball, so these lines must run
            ' before the Delete below removes it.
            added.Height = arguments.whichOne.Height
            ' The new ball takes the old ball's top and left, so its top-left corner matches the
            ' old ball's even if the template's shape differs.
            added.Top = arguments.whichOne.Top
            added.Left = arguments.whichOne.Left
            added.Visible = MsoTriState.msoTrue
            ' delete old shape
            arguments.whichOne.Delete()
            ' select new shape
            added.Select(MsoTriState.msoTrue)
        Catch ex As Exception
            ' If the template is not found, newHarveyBall is Nothing and the first property access
            ' throws, so the old ball is left in place and the error is logged.
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch inner_ex As Exception
            End Try
        End Try
    End Sub

#End Region

End Class

Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.PowerPoint
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Partial Public Class ribbonQS2007

    Implements Microsoft.Office.Core.IRibbonExtensibility

    ''' <summary>
    ''' Ribbon callback that returns the hover help text for a control, picked by its Id. An Id
    ''' ending in "D" shares the text of the same Id without the suffix.
    ''' </summary>
    Public Function getSuperTip(ByVal c As IRibbonControl) As String

        ' Cases are tested from top to bottom and only the first Case whose list contains the Id
        ' runs, so the position of a Case decides which text an Id gets.
        Select Case c.Id

            ' Each Return gives a string property of the project resources, which are looked up
            ' for the current UI culture, so the help text follows the installed language
            ' resources rather than being fixed in code.
            Case "clearNotes"
                Return My.Resources.Resources.clearNotesSuperTip

            Case "clearAnimations"
                Return My.Resources.Resources.clearAnimationsSuperTip

            Case "resetLayouts"
                Return My.Resources.Resources.resetLayoutsSuperTip

            ' From here through textFormatter, each Case pairs a plain Id with its D-suffixed Id,
            ' so the two ribbon controls wired to the same command show identical help.
            Case "dockLeft", "dockLeftD"
                Return My.Resources.Resources.dockLeftSupertip

            Case "dockRight", "dockRightD"
                Return My.Resources.Resources.dockRightSupertip

            Case "dockTop", "dockTopD"
                Return My.Resources.Resources.dockTopSupertip

            Case "dockBottom", "dockBottomD"
                Return My.Resources.Resources.dockBottomSupertip

            Case "applyWidth", "applyWidthD"
                Return My.Resources.Resources.applyWidthSupertip

            Case "applyHeight", "applyHeightD"
                Return My.Resources.Resources.applyHeightSupertip

            Case "applyBoth", "applyBothD"
                Return My.Resources.Resources.applyBothSupertip

            Case "harveyPlus", "harveyPlusD"
                Return My.Resources.Resources.harveyPlusSupertip

            Case "harveyMinus", "harveyMinusD"
                Return My.Resources.Resources.harveyMinusSupertip

            Case "adjustCorner", "adjustCornerD"
                Return My.Resources.Resources.adjustCornerSupertip

            Case "shapeFinder", "shapeFinderD"
                Return My.Resources.Resources.shapeFinderSupertip

            Case "textFormatter", "textFormatterD"
                Return My.Resources.Resources.textFormatterSupertip

            ' Ids in this block have no D-suffixed twin listed. A control named, for example,
            ' newPresD would get the Case Else literal instead of this text.
            Case "newPres"
                Return My.Resources.Resources.newPresSupertip

            Case "slideBrowser"
                Return My.Resources.Resources.slideBrowserSupertip

            Case "agenda"
                Return My.Resources.Resources.agendaSupertip

            ' Here the second Id is designQS rather than a D suffix, so two differently named
            ' controls share one text.
            Case "design", "designQS"
                Return My.Resources.Resources.designSupertip

            Case "contentMenu"
                Return My.Resources.Resources.contentMenuSupertip

            Case "textBoxesMenu"
                Return My.Resources.Resources.textBoxesMenuSuperTip

            Case "labelsGallery"
                Return My.Resources.Resources.labelsGallerySupertip

            Case "formsMenu"
                Return My.Resources.Resources.formsMenuSupertip

            Case "arrowsInRectangle"
                Return My.Resources.Resources.arrowsInRectangleSuperTip

            Case "myFormsMenu"
                Return My.Resources.Resources.myFormsMenuSuperTip

            Case "title"
                Return My.Resources.Resources.titleSupertip

            Case "subTitle"
                Return My.Resources.Resources.subTitleSupertip

            Case "fullPage"
                Return My.Resources.Resources.fullPageSupertip

            Case "halfPageMenu"
                Return My.Resources.Resources.halfPageMenuSupertip

            Case "quarterPageMenu"
                Return My.Resources.Resources.quarterPageMenuSupertip

            Case "formsMenu"
                Return My.Resources.Resources.formsMenuSupertip

            Case "charts"
                Return My.Resources.Resources.chartsSupertip

            ' The symbols and guideLines controls again pair the plain Id with its D-suffixed Id.
            Case "symbols", "symbolsD"
                Return My.Resources.Resources.symbolsSupertip

            Case "duplicateShapes"
                Return My.Resources.Resources.duplicateShapesSupertip

            Case "guideLines", "guideLinesD"
                Return My.Resources.Resources.guideLinesSupertip

            Case "help"
                Return My.Resources.Resources.helpSupertip

            Case "activation"
                Return My.Resources.Resources.activationSupertip

            Case "info"
                Return My.Resources.Resources.infoSupertip

            Case "shapeFinder", "shapeFinderD"
                Return My.Resources.Resources.shapeFinderSupertip

            ' This is the one text built at call time instead of returned as a fixed resource. It
            ' reads angles and counterForArrows, the same values adjustArrow uses.
            Case "adjustArrow", "adjustArrowD"
                ' ending is a space, the angle unit taken from the resources and a closing
                ' parenthesis, so the result reads "<text> (<angle> <unit>)".
                Dim ending As String = " " & My.Resources.Resources.angleMeasure & ")"
                ' adjustArrow invalidates both arrow controls and steps counterForArrows through 0
                ' to 4 on each click. When the ribbon asks again, this shows angles at the current
                ' counter, which is the index the next click applies. For example, with the
                ' counter at 2 the tip shows angles(2), and that click then moves the counter to
                ' 3.
                Return My.Resources.Resources.adjustArrowSupertip & " (" & angles(counterForArrows) & ending

            Case "knowHow"
                Return My.Resources.Resources.knowHowSuperTip

            ' Ids not listed above get this fixed literal, so every control still shows some text
            ' instead of none.
            Case Else
                Return "Supertip"

        End Select

    End Function

End Class

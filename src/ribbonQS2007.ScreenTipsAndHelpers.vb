' Supplies ribbon screen tips by mapping each control id to a resource string, tests whether the
' active pane is in an ordinary editing view, and resets slides through PowerPoint's built-in
' SlideReset command. Shapes on slides, layouts and masters can be looked up either by their Name
' or by a "name" tag. Each lookup returns the first match, and returns Nothing both when nothing
' matches and when any exception is thrown, so callers must check for Nothing. A shared helper
' reads an embedded manifest resource as text, and small structures group related values.
Imports Office = Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports System.Runtime.InteropServices
Imports System.Resources
Imports System.Drawing
Imports System.IO
Imports System.Reflection

Partial Public Class ribbonQS2007
    Implements Office.IRibbonExtensibility

    ''' <summary>
    ''' Ribbon callback that selects the tip text by control id. Ids with a trailing "D" share the
    ''' tip of their plain counterpart, so "dockTopD" returns dockTopScreentip just like "dockTop".
    ''' "design" and "designQS" also share one tip.
    ''' </summary>
    Public Function getScreenTip(ByVal c As Office.IRibbonControl) As String
        Select Case c.Id
            Case "clearNotes"
                Return My.Resources.clearNotesScreenTip
            Case "clearAnimations"
                Return My.Resources.clearAnimationsScreenTip
            Case "resetLayouts"
                Return My.Resources.resetLayoutsScreenTip
            Case "dockLeft", "dockLeftD"
                Return My.Resources.dockLeftScreentip
            Case "dockRight", "dockRightD"
                Return My.Resources.dockRightScreentip
            Case "dockTop", "dockTopD"
                Return My.Resources.dockTopScreentip
            Case "dockBottom", "dockBottomD"
                Return My.Resources.dockBottomScreentip
            Case "applyWidth", "applyWidthD"
                Return My.Resources.applyWidthScreenTip
            Case "applyHeight", "applyHeightD"
                Return My.Resources.applyHeightScreenTip
            Case "applyBoth", "applyBothD"
                Return My.Resources.applyBothScreentip
            Case "harveyPlus", "harveyPlusD"
                Return My.Resources.harveyPlusScreenTip
            Case "harveyMinus", "harveyMinusD"
                Return My.Resources.harveyMinusScreenTip
            Case "adjustArrow", "adjustArrowD"
                Return My.Resources.adjustArrowScreentip
            Case "adjustCorner", "adjustCornerD"
                Return My.Resources.adjustCornerScreenTip
            Case "shapeFinder", "shapeFinderD"
                Return My.Resources.shapeFinderScreentip
            Case "textFormatter", "textFormatterD"
                Return My.Resources.textFormatterScreentip
            Case "newPres"
                Return My.Resources.newPresScreentip
            Case "slideBrowser"
                Return My.Resources.slideBrowserScreentip
            Case "agenda"
                Return My.Resources.agendaScreentip
            Case "design", "designQS"
                Return My.Resources.designScreentip
            Case "contentMenu"
                Return My.Resources.contentMenuScreentip
            Case "textBoxesMenu"
                Return My.Resources.textBoxesMenuScreenTip
            Case "labelsGallery"
                Return My.Resources.labelsGalleryScreentip
            Case "formsMenu"
                Return My.Resources.formsMenuScreentip
            Case "title"
                Return My.Resources.titleScreentip
            Case "subTitle"
                Return My.Resources.subTitleScreentip
            Case "fullPage"
                Return My.Resources.fullPageScreentip
            Case "halfPageMenu"
                Return My.Resources.halfPageMenuScreentip
            Case "quarterPageMenu"
                Return My.Resources.quarterPageMenuScreentip
            Case "arrowsInRectangle"
                Return My.Resources.arrowsInRectangleScreentip
            Case "myFormsMenu"
                Return My.Resources.myFormsMenuScreenTip
            Case "charts"
                Return My.Resources.chartsScreenTip
            Case "symbols", "symbolsD"
                Return My.Resources.symbolScreenTip
            Case "duplicateShapes"
                Return My.Resources.duplicateShapesScreentip
            Case "guideLines", "guideLinesD"
                Return My.Resources.guideLinesScreentip
            Case "help"
                Return My.Resources.helpScreentip
            Case "activation"
                Return My.Resources.activationScreentip
            Case "info"
                Return My.Resources.infoScreentip

            ' The three language menus each map to their own language screen tip.
            Case "presentationLanguageMenu"
                Return My.Resources.presentationLanguageScreenTip
            Case "slideLanguageMenu"
                Return My.Resources.slideLanguageScreenTip
            Case "selectionLanguageMenu"
                Return My.Resources.selectionLanguageScreenTip
            Case "knowHow"
                Return My.Resources.knowHowScreenTip
            ' Any id not listed falls back to the literal "ScreenTip", so a new ribbon control
            ' shows that placeholder until a case is added here.
            Case Else
                Return "ScreenTip"
        End Select
    End Function

    ''' <summary>
    ''' Returns False only when the active pane shows one of seven master, notes or print-preview
    ''' views. Any other view type yields True, so ppViewSlideMaster gives False while slide sorter
    ''' gives True.
    ''' </summary>
    Private Function proofCorrectView(ByVal wn As PowerPoint.DocumentWindow) As Boolean
        Dim wtHanOut As Boolean = wn.ActivePane.ViewType = PowerPoint.PpViewType.ppViewHandoutMaster
        Dim wtMastTn As Boolean = wn.ActivePane.ViewType = PowerPoint.PpViewType.ppViewMasterThumbnails
        Dim wtNotMst As Boolean = wn.ActivePane.ViewType = PowerPoint.PpViewType.ppViewNotesMaster
        Dim wtNotPag As Boolean = wn.ActivePane.ViewType = PowerPoint.PpViewType.ppViewNotesPage
        Dim wtPrintP As Boolean = wn.ActivePane.ViewType = PowerPoint.PpViewType.ppViewPrintPreview
        Dim wtSldMst As Boolean = wn.ActivePane.ViewType = PowerPoint.PpViewType.ppViewSlideMaster
        Dim wtTitMst As Boolean = wn.ActivePane.ViewType = PowerPoint.PpViewType.ppViewTitleMaster
        ' The seven flags are combined with non-short-circuit Or. ActivePane.ViewType has already
        ' been read once for each flag above.
        Return Not (wtHanOut Or wtMastTn Or wtNotMst Or wtNotPag Or wtPrintP Or wtSldMst Or wtTitMst)
    End Function

    ''' <summary>
    ''' Resetting relies on the application's SlideReset command, which acts on whatever PowerPoint
    ''' currently has selected. Any exception from reading CommandBars or running the command is
    ''' swallowed, so the caller gets no signal of failure.
    ''' </summary>
    Friend Sub resetSlide(ByVal sld As PowerPoint.Slide)

        Dim cmdBars As Office.CommandBars

        Try
            cmdBars = Globals.ThisAddIn.Application.CommandBars
            cmdBars.ExecuteMso("SlideReset")

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Compares the "name" tag with value after upper-casing both, so "Title" matches a tag of
    ''' "TITLE". If value is Nothing, value.ToUpper throws, and the Catch turns that into a Nothing
    ''' result.
    ''' </summary>
    Friend Function getShapeByNameTag(ByVal sld As PowerPoint.Slide, ByVal value As String) As PowerPoint.Shape
        Try
            Dim sp As PowerPoint.Shape
            Dim res As PowerPoint.Shape = Nothing
            ' The loop stops at the first shape whose tag matches, so if two shapes carry the same
            ' tag, the one earlier in the Shapes collection wins.
            For Each sp In sld.Shapes
                If sp.Tags.Item("name").ToUpper = value.ToUpper Then res = sp : Exit For
            Next ' sp
            Return res
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Unlike the slide overload, this uses plain = without upper-casing. Case handling here
    ''' therefore follows the project's Option Compare setting.
    ''' </summary>
    Friend Function getShapeByNameTag(ByVal layout As PowerPoint.CustomLayout, ByVal value As String) As PowerPoint.Shape
        Try
            Dim sp As PowerPoint.Shape
            Dim res As PowerPoint.Shape = Nothing
            For Each sp In layout.Shapes
                ' Exit For keeps the earliest matching layout shape.
                If sp.Tags.Item("name") = value Then res = sp : Exit For
            Next ' sp
            Return res
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Master overload, with the same plain = comparison and first-match rule as the layout
    ''' version.
    ''' </summary>
    Friend Function getShapeByNameTag(ByVal master As PowerPoint.Master, ByVal value As String) As PowerPoint.Shape
        Try
            Dim sp As PowerPoint.Shape
            Dim res As PowerPoint.Shape = Nothing
            For Each sp In master.Shapes
                If sp.Tags.Item("name") = value Then res = sp : Exit For
            Next ' sp
            Return res
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Matches the shape's Name property rather than a tag, using plain string equality. The first
    ''' hit in collection order is returned.
    ''' </summary>
    Friend Function getShapeByName(ByVal sld As PowerPoint.Slide, ByVal value As String) As PowerPoint.Shape
        Try
            Dim sp As PowerPoint.Shape
            Dim res As PowerPoint.Shape = Nothing
            For Each sp In sld.Shapes
                If sp.Name = value Then res = sp : Exit For
            Next ' sp
            Return res
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Master counterpart of the Name lookup. Exceptions again collapse to Nothing.
    ''' </summary>
    Friend Function getShapeByName(ByVal master As PowerPoint.Master, ByVal value As String) As PowerPoint.Shape
        Try
            Dim sp As PowerPoint.Shape
            Dim res As PowerPoint.Shape = Nothing
            For Each sp In master.Shapes
                If sp.Name = value Then res = sp : Exit For
            Next ' sp
            Return res
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

#Region " Helpers "
    ''' <summary>
    ''' Walks the assembly's manifest resource names and compares each one to resourceName ignoring
    ''' case. The first match is read fully as text and returned.
    ''' </summary>
    Private Shared Function GetResourceText(ByVal resourceName As String) As String
        Dim asm As Assembly = Assembly.GetExecutingAssembly()
        Dim resourceNames() As String = asm.GetManifestResourceNames()
        For i As Integer = 0 To resourceNames.Length - 1
            If String.Compare(resourceName, resourceNames(i), StringComparison.OrdinalIgnoreCase) = 0 Then
                ' The Using block disposes the reader, and the underlying resource stream with it,
                ' even when Return exits early.
                Using resourceReader As StreamReader = New StreamReader(asm.GetManifestResourceStream(resourceNames(i)))
                    If Not resourceReader Is Nothing Then
                        Return resourceReader.ReadToEnd()
                    End If
                End Using
            End If
        Next
        ' Reached when no manifest resource name matches, so callers receive Nothing rather than
        ' an empty string.
        Return Nothing
    End Function
#End Region

    ''' <summary>
    ''' Value type holding a ribbon control, an id string and an index. Assigning it copies the
    ''' fields, though control still refers to the same object.
    ''' </summary>
    Private Structure insertObjectArguments
        Public control As Office.IRibbonControl
        Public id As String
        Public index As Integer
    End Structure

    ''' <summary>
    ''' Holds a custom layout together with two strings, which and whichCaption.
    ''' </summary>
    Private Structure insertPageArguments
        Public layout As PowerPoint.CustomLayout
        Public which As String
        Public whichCaption As String
    End Structure

    ''' <summary>
    ''' Pairs a ShapeRange with a string. Being a Structure, copies share the same ShapeRange
    ''' reference.
    ''' </summary>
    Private Structure replaceHarveyBallArguments
        Public whichOne As PowerPoint.ShapeRange
        Public withOne As String
    End Structure

    ''' <summary>
    ''' Holds a ribbon control and a pressed flag, the same pair of values a toggle-button callback
    ''' receives.
    ''' </summary>
    Private Structure showGuideLinesArguments
        Public control As Office.IRibbonControl
        Public pressed As Boolean
    End Structure

End Class

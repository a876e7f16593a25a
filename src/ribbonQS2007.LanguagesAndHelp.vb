' Ribbon callbacks that set the proofing language at three scopes (the whole presentation,
' selected or current slides, selected shapes or text), plus help, license, info and link actions.
' Each language callback maps the clicked control's Id to an MsoLanguageID and passes it to a
' scope setter. Every setter funnels shapes into setLanguageInShape, which handles text frames,
' table cells and groups. Nearly every step runs inside a Try whose Catch discards the error, so
' failures leave changes partly applied without notice. showHelp keeps one InternetExplorer
' instance in the class field ie and reuses it across clicks.
Imports Microsoft.Office.Core
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.PowerPoint
Imports System.Reflection
Imports SHDocVw
Imports mshtml


Partial Public Class ribbonQS2007


#Region "private methods"
    ''' <summary>
    ''' Win32 call used by showHelp to raise the browser window once it has navigated.
    ''' </summary>
    Private Declare Function BringWindowToTop Lib "user32" (ByVal hWnd As IntPtr) As Integer


#End Region

#Region "presentation defaultLanguage actions"
    ''' <summary>
    ''' Handles ids with the "pl" prefix, which apply to the whole presentation; the slide ("sl")
    ''' and selection ("l") callbacks map the same six languages.
    ''' </summary>
    Public Sub presentationLanguageAction(c As IRibbonControl)
        Dim tmpLanguage As MsoLanguageID

        Try
            Select Case c.Id
                Case "plDe" : tmpLanguage = MsoLanguageID.msoLanguageIDGerman
                Case "plCh" : tmpLanguage = MsoLanguageID.msoLanguageIDSwissGerman
                Case "plAt" : tmpLanguage = MsoLanguageID.msoLanguageIDGermanAustria
                Case "plUs" : tmpLanguage = MsoLanguageID.msoLanguageIDEnglishUS
                Case "plUk" : tmpLanguage = MsoLanguageID.msoLanguageIDEnglishUK
                Case "plFr" : tmpLanguage = MsoLanguageID.msoLanguageIDFrench
            End Select
            setPresentationLanguage(tmpLanguage)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets DefaultLanguageID for text created later, then rewrites existing text on every slide
    ''' and every custom layout of the slide master. It does nothing unless
    ''' checkForActivePresentation returns true. One Try covers both loops, so an exception there
    ''' stops all remaining slides and layouts.
    ''' </summary>
    Private Sub setPresentationLanguage(ByVal languageID As MsoLanguageID)

        If Globals.ThisAddIn.myHelpers.checkForActivePresentation Then
            Try
                Dim pres As Microsoft.Office.Interop.PowerPoint.Presentation = Globals.ThisAddIn.Application.ActivePresentation
                pres.DefaultLanguageID = languageID

                ' The Slide overload also processes each slide's notes page.
                For Each sld As Microsoft.Office.Interop.PowerPoint.Slide In pres.Slides
                    setLanguageInShapes(sld, languageID)

                Next
                For Each layout As Microsoft.Office.Interop.PowerPoint.CustomLayout In pres.SlideMaster.CustomLayouts
                    setLanguageInShapes(layout, languageID)
                Next

            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Slide overload. Per-shape errors are caught inside setLanguageInShape, so the loop continues
    ''' past them. An error reading NotesPage only skips the notes, because the slide's own shapes
    ''' are already done.
    ''' </summary>
    Private Sub setLanguageInShapes(ByVal sld As Microsoft.Office.Interop.PowerPoint.Slide, ByVal languageID As MsoLanguageID)
        Try
            For Each sh As Microsoft.Office.Interop.PowerPoint.Shape In sld.Shapes
                Me.setLanguageInShape(sh, languageID)
            Next

            For Each sh As Microsoft.Office.Interop.PowerPoint.Shape In sld.NotesPage.Shapes
                Me.setLanguageInShape(sh, languageID)
            Next

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' CustomLayout overload. Only the layout's own shapes are processed, because layouts have no
    ''' notes page here.
    ''' </summary>
    Private Sub setLanguageInShapes(ByVal layout As Microsoft.Office.Interop.PowerPoint.CustomLayout, ByVal languageID As MsoLanguageID)
        Try
            For Each sh As Microsoft.Office.Interop.PowerPoint.Shape In layout.Shapes
                Me.setLanguageInShape(sh, languageID)
            Next

          
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The three checks are independent, so a shape can meet several of them. Table cells are
    ''' addressed 1-based; a 3-row, 2-column table sets 6 cells. Groups recurse, so nested groups
    ''' reach their innermost shapes. An exception abandons the remaining checks for this shape
    ''' only.
    ''' </summary>
    Private Sub setLanguageInShape(ByVal sh As Microsoft.Office.Interop.PowerPoint.Shape, ByVal languageID As MsoLanguageID)
        Try
            If sh.HasTextFrame = MsoTriState.msoTrue Then
                sh.TextFrame.TextRange.LanguageID = languageID
            End If

            If sh.HasTable = MsoTriState.msoTrue Then
                For r As Integer = 1 To sh.Table.Rows.Count
                    For col As Integer = 1 To sh.Table.Columns.Count
                        sh.Table.Cell(r, col).Shape.TextFrame.TextRange.LanguageID = languageID
                    Next
                Next
            End If

            If sh.Type = MsoShapeType.msoGroup Then
                For Each shItem As Microsoft.Office.Interop.PowerPoint.Shape In sh.GroupItems
                    Me.setLanguageInShape(shItem, languageID)
                Next
            End If
        Catch ex As Exception

        End Try

    End Sub
#End Region


#Region "slide default langaugeactions"
    Public Sub slideLanguageAction(c As IRibbonControl)
        Dim tmpLanguage As MsoLanguageID

        Try
            Select Case c.Id
                Case "slDe" : tmpLanguage = MsoLanguageID.msoLanguageIDGerman
                Case "slCh" : tmpLanguage = MsoLanguageID.msoLanguageIDSwissGerman
                Case "slAt" : tmpLanguage = MsoLanguageID.msoLanguageIDGermanAustria
                Case "slUs" : tmpLanguage = MsoLanguageID.msoLanguageIDEnglishUS
                Case "slUk" : tmpLanguage = MsoLanguageID.msoLanguageIDEnglishUK
                Case "slFr" : tmpLanguage = MsoLanguageID.msoLanguageIDFrench
            End Select
            setLanguageInSlides(tmpLanguage)
        Catch ex As Exception

        End Try
    End Sub


    

    ''' <summary>
    ''' When slides are selected, for example as thumbnails or in slide sorter, each selected slide
    ''' is processed. Otherwise, only in normal view, the slide currently shown is processed. Any
    ''' other view or selection does nothing.
    ''' </summary>
    Private Sub setLanguageInSlides(ByVal languageID As MsoLanguageID)
        Try
            Dim selection As Microsoft.Office.Interop.PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            If selection.Type = PpSelectionType.ppSelectionSlides Then
                For Each sld As Microsoft.Office.Interop.PowerPoint.Slide In selection.SlideRange
                    Me.setLanguageInShapes(sld, languageID)
                Next
            ElseIf Globals.ThisAddIn.Application.ActiveWindow.ViewType = PpViewType.ppViewNormal Then
                ' View.Slide is returned as Object, so CType is needed to bind to the Slide
                ' overload rather than the CustomLayout one.
                Me.setLanguageInShapes(CType(Globals.ThisAddIn.Application.ActiveWindow.View.Slide, Microsoft.Office.Interop.PowerPoint.Slide), languageID)
            End If
        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "selection default langaugeactions"

    Public Sub selectionLanguageAction(c As IRibbonControl)
        Dim tmpLanguage As MsoLanguageID

        Try

            Select Case c.Id
                Case "lDe" : tmpLanguage = MsoLanguageID.msoLanguageIDGerman
                Case "lCh" : tmpLanguage = MsoLanguageID.msoLanguageIDSwissGerman
                Case "lAt" : tmpLanguage = MsoLanguageID.msoLanguageIDGermanAustria
                Case "lUs" : tmpLanguage = MsoLanguageID.msoLanguageIDEnglishUS
                Case "lUk" : tmpLanguage = MsoLanguageID.msoLanguageIDEnglishUK
                Case "lFr" : tmpLanguage = MsoLanguageID.msoLanguageIDFrench
            End Select
            setlanguageInSelection(tmpLanguage)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A shape selection goes through full shape handling, including tables and groups. A text
    ''' selection changes only the selected characters. Any other selection type is ignored.
    ''' </summary>
    Private Sub setlanguageInSelection(ByVal languageID As MsoLanguageID)
        Try
            Dim selection As Microsoft.Office.Interop.PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            If selection.Type = PpSelectionType.ppSelectionShapes Then
                For Each sh As Microsoft.Office.Interop.PowerPoint.Shape In selection.ShapeRange
                    setLanguageInShape(sh, languageID)
                Next
            ElseIf selection.Type = PpSelectionType.ppSelectionText Then
                selection.TextRange.LanguageID = languageID
            End If
        Catch ex As Exception

        End Try

    End Sub

#End Region


#Region "help Actions"
    ''' <summary>
    ''' Setting Visible on a browser the user has closed throws, so the Catch replaces the instance.
    ''' The Finally then navigates the current instance to the helpUrl resource, shows it and brings
    ''' its window to the top.
    ''' </summary>
    Public Sub showHelp(c As IRibbonControl)
        If ie Is Nothing Then
            ie = New InternetExplorer
        End If
        Try
            ie.Visible = True

        Catch ex As Exception
            ie = New InternetExplorer

        Finally
            Try
                ie.Navigate(My.Resources.helpUrl)
                ie.Visible = True
                BringWindowToTop(CType(ie.HWND, IntPtr))
            Catch ex As Exception

            End Try
        End Try
    End Sub

    Public Sub showLicenseDialog(control As IRibbonControl)
        Try
            ' The decrypted value is split on '#', and its third field (index 2) is parsed as the
            ' license end date.
            Dim str As String = Globals.ThisAddIn.myHelpers.getDecryptedValue()
            Dim licEndDate As Date = CDate(str.Split(New Char() {"#"c})(2))
            ' Counts whole days from today to the end date, for example 10 if the end date is ten
            ' days ahead. The result is negative once the date has passed.
            Dim remainDays As Long = DateDiff(DateInterval.Day, Date.Today, licEndDate)
            ' The remaining day count is handed to the activator dialog together with False.
            Dim tmpactivator As New activator(False, remainDays)
            tmpactivator.ShowDialog()
        Catch ex As Exception
            ' Logging failures are swallowed so that the info dialog step below still runs.
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception
            End Try

        End Try

        ' Runs whether or not the license dialog succeeded, and only when showInfo is true.
        Try
            If Globals.ThisAddIn.showInfo Then
                Dim tmpInfoWindow As New info
                tmpInfoWindow.ShowDialog()
            End If
        Catch ex As Exception

            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception
            End Try

        End Try
    End Sub


    ''' <summary>
    ''' Unlike showLicenseDialog, this has no error handling, so an exception reaches the ribbon
    ''' caller.
    ''' </summary>
    Public Sub showInfoDialog(control As IRibbonControl)

        Dim tmpinfoWindow As New info
        tmpinfoWindow.ShowDialog()

    End Sub

    Public Sub knowHowAction(c As IRibbonControl)
        Try
            ' Process.Start hands the configured link to the system's default handler; any failure
            ' is ignored.
            System.Diagnostics.Process.Start(My.Settings.knowHowLink)
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Same pattern as knowHowAction, using the tutorialsLink setting.
    ''' </summary>
    Public Sub tutorialsAction(c As IRibbonControl)
        Try
            System.Diagnostics.Process.Start(My.Settings.tutorialsLink)
        Catch ex As Exception

        End Try
    End Sub

#End Region


End Class

' Supplies the display text for the add-in's ribbon controls by looking up each control's Id and
' returning the matching localized string from My.Resources. The partial class implements
' Office.IRibbonExtensibility, and getLabel reads only the Id of the IRibbonControl passed in.
' Several ids share one label, such as the four quarter-page variants for each corner and the
' three language-menu prefixes. Because the strings come from My.Resources, the text follows the
' resource culture at the moment of the call, and nothing is cached or stored between calls.
Imports Office = Microsoft.Office.Core
Imports Microsoft.Office.Interop


Partial Public Class ribbonQS2007
    Implements Office.IRibbonExtensibility


#Region "public overrides"

    ''' <summary>
    ''' The result depends only on c.Id and the current resource culture. Repeated calls for the
    ''' same control return the same text, and calls may come in any order.
    ''' </summary>
    Public Function getLabel(ByVal c As Office.IRibbonControl) As String
        ' Ids are compared as whole strings against the case labels in order, and the first
        ' matching Case wins, so an id listed twice would only ever get its first label. Under
        ' Option Compare Binary, casing must match exactly, which is why ids such as
        ' FileProperties and ShapesInsertGallery keep their capitals.
        Select Case c.Id
            Case "slidesGroup"
                Return My.Resources.presentationGroupLabel
            Case "newPres"
                Return My.Resources.newPresLabel
            Case "slideBrowser"
                Return My.Resources.slideBrowserLabel
            Case "agenda"
                Return My.Resources.agendaLabel
            ' Two distinct controls, design and designQS, show the same text, so changing
            ' designLabel changes both at once.
            Case "design", "designQS"
                Return My.Resources.designLabel
            Case "actionsMenu"
                Return My.Resources.actionsMenuLabel
            Case "resetLayouts"
                Return My.Resources.resetLayoutsLabel
            Case "clearAnimations"
                Return My.Resources.clearAnimationsLabel
            Case "clearNotes"
                Return My.Resources.clearNotesLabel
            Case "FileProperties"
                Return My.Resources.documentPropertiesLabel
            Case "presentationLanguageMenu"
                Return My.Resources.presentationLanguageLabel
            Case "slideLanguageMenu"
                Return My.Resources.slideLanguageLabel
            Case "insertGroup"
                Return My.Resources.insertGroupLabel
            Case "contentMenu"
                Return My.Resources.contentMenuLabel
            Case "title"
                Return My.Resources.titleLabel
            Case "subTitle"
                Return My.Resources.subtitleLabel
            Case "fullPage"
                Return My.Resources.fullPageLabel
            Case "halfPageMenu"
                Return My.Resources.halfPageLabel
            Case "halfLeftTitleBorder"
                Return My.Resources.halfPageTitleBorderLeftLabel
            Case "halfLeftTitleNoBorder"
                Return My.Resources.halfPageTitleNoBorderLeftLabel
            Case "halfLeftTitleLine"
                Return My.Resources.halfPageTitleLineLeftLabel
            Case "halfLeftNoTitleNoBorder"
                Return My.Resources.halfPageNoTitleNoBorderLeftLabel
            Case "halfRightTitleBorder"
                Return My.Resources.halfPageTitleBorderRightLabel
            Case "halfRightTitleNoBorder"
                Return My.Resources.halfPageTitleNoBorderRightLabel
            Case "halfRightTitleLine"
                Return My.Resources.halfPageTitleLineRightLabel
            Case "halfRightNoTitleNoBorder"
                Return My.Resources.halfPageNoTitleNoBorderRightLabel
            Case "quarterPageMenu"
                Return My.Resources.quarterPageLabel
            Case "quarterCaptionBorderMenu"
                Return My.Resources.quarterCaptionBorderLabel
            Case "quarterCaptionNoBorderMenu"
                Return My.Resources.quarterCaptionNoBorderLabel
            Case "quarterNoCaptionBorderMenu"
                Return My.Resources.quarterNoCaptionBorderLabel
            Case "quarterNoCaptionNoBorderMenu"
                Return My.Resources.quarterNoCaptionNoBorderLabel
            ' Position labels are shared across the four quarter-page variants. An id such as
            ' quarterNoCaptionBorderTopLeft returns only the top-left text. The caption and border
            ' distinction appears only in the four menu labels handled just above.
            Case "quarterCaptionBorderTopLeft", "quarterNoCaptionBorderTopLeft", "quarterCaptionNoBorderTopLeft", "quarterNoCaptionNoBorderTopLeft"
                Return My.Resources.topLeftLabel
            Case "quarterCaptionBorderTopRight", "quarterNoCaptionBorderTopRight", "quarterCaptionNoBorderTopRight", "quarterNoCaptionNoBorderTopRight"
                Return My.Resources.topRightLabel
            Case "quarterCaptionBorderBottomLeft", "quarterNoCaptionBorderBottomLeft", "quarterCaptionNoBorderBottomLeft", "quarterNoCaptionNoBorderBottomLeft"
                Return My.Resources.bottomLeftLabel
            Case "quarterCaptionBorderBottomRight", "quarterNoCaptionBorderBottomRight", "quarterCaptionNoBorderBottomRight", "quarterNoCaptionNoBorderBottomRight"
                Return My.Resources.bottomRightLabel
            Case "takeAwayBox"
                Return My.Resources.takeAwayBoxLabel
            Case "legend"
                Return My.Resources.legendLabel
            Case "footnote"
                Return My.Resources.footnoteLabel
            Case "reference"
                Return My.Resources.referenceLabel
            Case "labelsGallery"
                Return My.Resources.labelsGalleryLabel
            Case "chapter"
                Return My.Resources.chapterLabel
            Case "draft"
                Return My.Resources.draftLabel
            Case "backup"
                Return My.Resources.backupLabel
            Case "sample"
                Return My.Resources.sampleLabel
            Case "confidential"
                Return My.Resources.confidentialLabel
            Case "subChapter"
                Return My.Resources.subChapterLabel
            Case "textBoxesMenu"
                Return My.Resources.textBoxesMenuLabel
            Case "formsMenu"
                Return My.Resources.formsLabel
            Case "myFormsMenu"
                Return My.Resources.myFormsMenuLabel
            Case "processArrows"
                Return My.Resources.processArrowsLabel
            Case "ShapesInsertGallery"
                Return My.Resources.autoFormsLabel
            Case "charts"
                Return My.Resources.chartsLabel
            ' Ids ending in D reuse the label of their counterpart without the suffix, here and in
            ' the group cases that follow, so both controls always show identical text.
            Case "symbols", "symbolsD"
                Return My.Resources.symbolsLabel
            Case "adjustGroup", "adjustGroupD"
                Return My.Resources.adjustGroupLabel
            Case "editGroup", "editGroupD"
                Return My.Resources.editGroupLabel
            Case "modifyTextGroup", "modifyTextGroupD"
                Return My.Resources.modifyTextGroupLabel
            ' Each language label serves three ids that differ only in the prefix pl, sl or l. For
            ' example, plFr, slFr and lFr all return frLabel, so a new language needs all three
            ' ids listed in one Case.
            Case "plDe", "slDe", "lDe"
                Return My.Resources.deLabel
            Case "plCh", "slCh", "lCh"
                Return My.Resources.chLabel
            Case "plAt", "slAt", "lAt"
                Return My.Resources.atLabel
            Case "plUk", "slUk", "lUk"
                Return My.Resources.ukLabel
            Case "plUs", "slUs", "lUs"
                Return My.Resources.usLabel
            Case "plFr", "slFr", "lFr"
                Return My.Resources.frLabel
            Case "guideLines", "guideLinesD"
                Return My.Resources.showHideQSGuideLinesLabel
            Case "qs2007Group"
                Return My.Resources.qs2007GroupLabel
            Case "goInternetMenu"
                Return My.Resources.goInternetMenuLabel
            Case "knowHow"
                Return My.Resources.knowHowLabel
            Case "tutorials"
                Return My.Resources.tutorialsLabel
            Case "help"
                ' Three spaces are appended to the resource string. A label of length 4 therefore
                ' comes back with length 7, and only help, activation and info get this padding.
                Return My.Resources.helpLabel + "   "  'maybe tooltip truncated?. + spaces does the trick
            Case "activation"
                ' This uses the same three-space padding as help. If the padding is changed, these
                ' three cases should stay consistent with one another.
                Return My.Resources.activationLabel + "   "
            Case "info"
                Return My.Resources.infoLabel + "   "
            Case "TabChartToolsQS"
                Return My.Resources.chartToolsLabel
            Case "chartDataGroup"
                Return My.Resources.chartDataGroupLabel
            Case "chartOptionsGroup"
                Return My.Resources.chartOptionsGroupLabel
            Case "TabDrawingToolsQS"
                Return My.Resources.drawingToolsLabel
            Case "formatTextGroupC"
                Return My.Resources.formatTextGroupCLabel
            Case "labelGroup"
                Return My.Resources.labelGroupLabel
            Case "qsDesign"
                Return My.Resources.designGroupLabel
            ' Any id not listed returns an empty string rather than Nothing or an exception. A new
            ' ribbon control whose id is not added here therefore gets a blank label instead of an
            ' error.
            Case Else
                Return String.Empty
        End Select
    End Function

#End Region

End Class

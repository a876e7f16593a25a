' Stand-in for PowerPoint's enums (Microsoft.Office.Interop.PowerPoint): the values the add-in names.
Namespace Microsoft.Office.Interop.PowerPoint
    ''' <summary>
    ''' Each enum holds only some of PowerPoint's members, with PowerPoint's values. Names such as
    ''' ppAlignDistribute or ppPlaceholderVerticalTitle exist in PowerPoint but not here.
    ''' </summary>
    Public Enum PpSelectionType
        ppSelectionNone = 0
        ppSelectionSlides = 1
        ppSelectionShapes = 2
        ppSelectionText = 3
    End Enum
    Public Enum PpViewType
        ppViewSlide = 1
        ppViewSlideMaster = 2
        ppViewNotesPage = 3
        ppViewHandoutMaster = 4
        ppViewNotesMaster = 5
        ppViewOutline = 6
        ppViewSlideSorter = 7
        ppViewTitleMaster = 8
        ppViewNormal = 9
        ppViewPrintPreview = 10
        ppViewThumbnails = 11
        ppViewMasterThumbnails = 12
    End Enum
    Public Enum PpPlaceholderType
        ppPlaceholderMixed = -2
        ppPlaceholderTitle = 1
        ppPlaceholderBody = 2
        ppPlaceholderCenterTitle = 3
        ppPlaceholderSubtitle = 4
        ppPlaceholderObject = 7
        ppPlaceholderSlideNumber = 13
        ppPlaceholderFooter = 15
        ppPlaceholderDate = 16
        ppPlaceholderPicture = 18
    End Enum
    Public Enum PpSaveAsFileType
        ppSaveAsPresentation = 1
        ppSaveAsTemplate = 5
        ppSaveAsPNG = 18
        ppSaveAsDefault = 11
    End Enum
    Public Enum PpTextStyleType
        ppDefaultStyle = 1
        ppTitleStyle = 2
        ppBodyStyle = 3
    End Enum
    Public Enum PpSlideLayout
        ppLayoutTitle = 1
        ppLayoutText = 2
        ppLayoutTitleOnly = 11
        ppLayoutBlank = 12
        ppLayoutCustom = 32
    End Enum
    Public Enum PpColorSchemeIndex
        ppBackground = 1
        ppForeground = 2
        ppShadow = 3
        ppTitle = 4
        ppFill = 5
        ppAccent1 = 6
    End Enum
    Public Enum PpParagraphAlignment
        ppAlignLeft = 1
        ppAlignCenter = 2
        ppAlignRight = 3
        ppAlignJustify = 4
    End Enum
End Namespace

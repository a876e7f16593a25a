Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Mein Einstellungen-Automatisierungsfeature"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property numberOfStandardSlideTitle() As Integer
            Get
                Return CType(Me("numberOfStandardSlideTitle"),Integer)
            End Get
            Set
                Me("numberOfStandardSlideTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property numberOfSlideWithNamedShapes() As Integer
            Get
                Return CType(Me("numberOfSlideWithNamedShapes"),Integer)
            End Get
            Set
                Me("numberOfSlideWithNamedShapes") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("subTitle")>  _
        Public Property subTitleNameTagValue() As String
            Get
                Return CType(Me("subTitleNameTagValue"),String)
            End Get
            Set
                Me("subTitleNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("takeAwayBox")>  _
        Public Property takeAwayNameTagValue() As String
            Get
                Return CType(Me("takeAwayNameTagValue"),String)
            End Get
            Set
                Me("takeAwayNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("reference")>  _
        Public Property referenceNameTagValue() As String
            Get
                Return CType(Me("referenceNameTagValue"),String)
            End Get
            Set
                Me("referenceNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("legend")>  _
        Public Property legendNameTagValue() As String
            Get
                Return CType(Me("legendNameTagValue"),String)
            End Get
            Set
                Me("legendNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("footnote")>  _
        Public Property footNoteNameTagValue() As String
            Get
                Return CType(Me("footNoteNameTagValue"),String)
            End Get
            Set
                Me("footNoteNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("255;255;255")>  _
        Public Property firstColor() As String
            Get
                Return CType(Me("firstColor"),String)
            End Get
            Set
                Me("firstColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0;0;0")>  _
        Public Property secondColor() As String
            Get
                Return CType(Me("secondColor"),String)
            End Get
            Set
                Me("secondColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("200;210;245")>  _
        Public Property thirdColor() As String
            Get
                Return CType(Me("thirdColor"),String)
            End Get
            Set
                Me("thirdColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100;120;160")>  _
        Public Property fourthColor() As String
            Get
                Return CType(Me("fourthColor"),String)
            End Get
            Set
                Me("fourthColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20;25;95")>  _
        Public Property fifthColor() As String
            Get
                Return CType(Me("fifthColor"),String)
            End Get
            Set
                Me("fifthColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("200;10;30")>  _
        Public Property sixthColor() As String
            Get
                Return CType(Me("sixthColor"),String)
            End Get
            Set
                Me("sixthColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("\Icons")>  _
        Public Property iconsPath() As String
            Get
                Return CType(Me("iconsPath"),String)
            End Get
            Set
                Me("iconsPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("de")>  _
        Public Property legacyCurrentTemplateCulture() As String
            Get
                Return CType(Me("legacyCurrentTemplateCulture"),String)
            End Get
            Set
                Me("legacyCurrentTemplateCulture") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("de;en")>  _
        Public Property availableCultures() As String
            Get
                Return CType(Me("availableCultures"),String)
            End Get
            Set
                Me("availableCultures") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property chkLeftOnTpDuplicate() As Boolean
            Get
                Return CType(Me("chkLeftOnTpDuplicate"),Boolean)
            End Get
            Set
                Me("chkLeftOnTpDuplicate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property chkRightOnTpDuplicate() As Boolean
            Get
                Return CType(Me("chkRightOnTpDuplicate"),Boolean)
            End Get
            Set
                Me("chkRightOnTpDuplicate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property chkBottomOnTpDuplicate() As Boolean
            Get
                Return CType(Me("chkBottomOnTpDuplicate"),Boolean)
            End Get
            Set
                Me("chkBottomOnTpDuplicate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property numberOfSlideWithLabels() As Integer
            Get
                Return CType(Me("numberOfSlideWithLabels"),Integer)
            End Get
            Set
                Me("numberOfSlideWithLabels") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("chapter")>  _
        Public Property chapterNameTagValue() As String
            Get
                Return CType(Me("chapterNameTagValue"),String)
            End Get
            Set
                Me("chapterNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("subChapter")>  _
        Public Property subChapterNameTagValue() As String
            Get
                Return CType(Me("subChapterNameTagValue"),String)
            End Get
            Set
                Me("subChapterNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("backup")>  _
        Public Property backupNameTagValue() As String
            Get
                Return CType(Me("backupNameTagValue"),String)
            End Get
            Set
                Me("backupNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("draft")>  _
        Public Property draftNameTagValue() As String
            Get
                Return CType(Me("draftNameTagValue"),String)
            End Get
            Set
                Me("draftNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("sample")>  _
        Public Property sampleNameTagValue() As String
            Get
                Return CType(Me("sampleNameTagValue"),String)
            End Get
            Set
                Me("sampleNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("confidential")>  _
        Public Property confidentialNameTagValue() As String
            Get
                Return CType(Me("confidentialNameTagValue"),String)
            End Get
            Set
                Me("confidentialNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("guideLines")>  _
        Public Property guidLinesShapeNameTagValue() As String
            Get
                Return CType(Me("guidLinesShapeNameTagValue"),String)
            End Get
            Set
                Me("guidLinesShapeNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("11")>  _
        Public Property numberOfSlideWithGuideLines() As Integer
            Get
                Return CType(Me("numberOfSlideWithGuideLines"),Integer)
            End Get
            Set
                Me("numberOfSlideWithGuideLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property firstRun() As Boolean
            Get
                Return CType(Me("firstRun"),Boolean)
            End Get
            Set
                Me("firstRun") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("90")>  _
        Public Property insertArrowsangleValue() As Integer
            Get
                Return CType(Me("insertArrowsangleValue"),Integer)
            End Get
            Set
                Me("insertArrowsangleValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("200, 200")>  _
        Public Property insertArrowsFormLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("insertArrowsFormLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("insertArrowsFormLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("200, 200")>  _
        Public Property duplicateObjectsFormPosition() As Global.System.Drawing.Size
            Get
                Return CType(Me("duplicateObjectsFormPosition"),Global.System.Drawing.Size)
            End Get
            Set
                Me("duplicateObjectsFormPosition") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property nudDistanceOnTpDuplicate() As Decimal
            Get
                Return CType(Me("nudDistanceOnTpDuplicate"),Decimal)
            End Get
            Set
                Me("nudDistanceOnTpDuplicate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property nudNumberOnInsertArrows() As Decimal
            Get
                Return CType(Me("nudNumberOnInsertArrows"),Decimal)
            End Get
            Set
                Me("nudNumberOnInsertArrows") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property nudDistanceOnInsertArrows() As Decimal
            Get
                Return CType(Me("nudDistanceOnInsertArrows"),Decimal)
            End Get
            Set
                Me("nudDistanceOnInsertArrows") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("14")>  _
        Public Property nudFontSizeOnInsertArrows() As Decimal
            Get
                Return CType(Me("nudFontSizeOnInsertArrows"),Decimal)
            End Get
            Set
                Me("nudFontSizeOnInsertArrows") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("70;90;110;130;150")>  _
        Public Property arrowAngles() As String
            Get
                Return CType(Me("arrowAngles"),String)
            End Get
            Set
                Me("arrowAngles") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150, 150")>  _
        Public Property slideBrowserLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("slideBrowserLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("slideBrowserLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("200, 200")>  _
        Public Property agendaSlidesLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("agendaSlidesLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("agendaSlidesLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property agendaTempSlideNumber() As Integer
            Get
                Return CType(Me("agendaTempSlideNumber"),Integer)
            End Get
            Set
                Me("agendaTempSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property agendaObjectsSlideNumber() As Integer
            Get
                Return CType(Me("agendaObjectsSlideNumber"),Integer)
            End Get
            Set
                Me("agendaObjectsSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaBody")>  _
        Public Property agendaBodyNameTagValue() As String
            Get
                Return CType(Me("agendaBodyNameTagValue"),String)
            End Get
            Set
                Me("agendaBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaItem")>  _
        Public Property agendaItemNameTagValue() As String
            Get
                Return CType(Me("agendaItemNameTagValue"),String)
            End Get
            Set
                Me("agendaItemNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaItemHighLighted")>  _
        Public Property agendaItemHighLightedNameTagValue() As String
            Get
                Return CType(Me("agendaItemHighLightedNameTagValue"),String)
            End Get
            Set
                Me("agendaItemHighLightedNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property numberOfSlideWithHarveyBalls() As Integer
            Get
                Return CType(Me("numberOfSlideWithHarveyBalls"),Integer)
            End Get
            Set
                Me("numberOfSlideWithHarveyBalls") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("harvey0")>  _
        Public Property harvey0NameTagValue() As String
            Get
                Return CType(Me("harvey0NameTagValue"),String)
            End Get
            Set
                Me("harvey0NameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("harvey1")>  _
        Public Property harvey1NameTagValue() As String
            Get
                Return CType(Me("harvey1NameTagValue"),String)
            End Get
            Set
                Me("harvey1NameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("harvey2")>  _
        Public Property harvey2NameTagValue() As String
            Get
                Return CType(Me("harvey2NameTagValue"),String)
            End Get
            Set
                Me("harvey2NameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("harvey3")>  _
        Public Property harvey3NameTagValue() As String
            Get
                Return CType(Me("harvey3NameTagValue"),String)
            End Get
            Set
                Me("harvey3NameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("harvey4")>  _
        Public Property harvey4NameTagValue() As String
            Get
                Return CType(Me("harvey4NameTagValue"),String)
            End Get
            Set
                Me("harvey4NameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("harvey5")>  _
        Public Property harvey5NameTagValue() As String
            Get
                Return CType(Me("harvey5NameTagValue"),String)
            End Get
            Set
                Me("harvey5NameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("harvey6")>  _
        Public Property harvey6NameTagValue() As String
            Get
                Return CType(Me("harvey6NameTagValue"),String)
            End Get
            Set
                Me("harvey6NameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("harvey7")>  _
        Public Property harvey7NameTagValue() As String
            Get
                Return CType(Me("harvey7NameTagValue"),String)
            End Get
            Set
                Me("harvey7NameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("harvey8")>  _
        Public Property harvey8NameTagValue() As String
            Get
                Return CType(Me("harvey8NameTagValue"),String)
            End Get
            Set
                Me("harvey8NameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("harvey")>  _
        Public Property harveyNameTagStart() As String
            Get
                Return CType(Me("harveyNameTagStart"),String)
            End Get
            Set
                Me("harveyNameTagStart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property agendaDirectory() As String
            Get
                Return CType(Me("agendaDirectory"),String)
            End Get
            Set
                Me("agendaDirectory") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property sleepValue() As Integer
            Get
                Return CType(Me("sleepValue"),Integer)
            End Get
            Set
                Me("sleepValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5;10;15;20")>  _
        Public Property lines() As String
            Get
                Return CType(Me("lines"),String)
            End Get
            Set
                Me("lines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property numberOfStandardSlideTitleOnly() As Integer
            Get
                Return CType(Me("numberOfStandardSlideTitleOnly"),Integer)
            End Get
            Set
                Me("numberOfStandardSlideTitleOnly") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property numberOfStandardSlideTitleSubtitle() As Integer
            Get
                Return CType(Me("numberOfStandardSlideTitleSubtitle"),Integer)
            End Get
            Set
                Me("numberOfStandardSlideTitleSubtitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property numberOfStandardSlideTitleSubtitleText() As Integer
            Get
                Return CType(Me("numberOfStandardSlideTitleSubtitleText"),Integer)
            End Get
            Set
                Me("numberOfStandardSlideTitleSubtitleText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaSubItemMarker")>  _
        Public Property agendaSubItemMarkerNameTagValue() As String
            Get
                Return CType(Me("agendaSubItemMarkerNameTagValue"),String)
            End Get
            Set
                Me("agendaSubItemMarkerNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaItemMarker")>  _
        Public Property agendaItemMarkerNameTagValue() As String
            Get
                Return CType(Me("agendaItemMarkerNameTagValue"),String)
            End Get
            Set
                Me("agendaItemMarkerNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property agendaItemFontSize() As Integer
            Get
                Return CType(Me("agendaItemFontSize"),Integer)
            End Get
            Set
                Me("agendaItemFontSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("16")>  _
        Public Property agendaSubItemFontSize() As Integer
            Get
                Return CType(Me("agendaSubItemFontSize"),Integer)
            End Get
            Set
                Me("agendaSubItemFontSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Office2007")>  _
        Public Property value() As String
            Get
                Return CType(Me("value"),String)
            End Get
            Set
                Me("value") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("210;210;210")>  _
        Public Property controlColor() As String
            Get
                Return CType(Me("controlColor"),String)
            End Get
            Set
                Me("controlColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property chkTopicsInAgenda() As Boolean
            Get
                Return CType(Me("chkTopicsInAgenda"),Boolean)
            End Get
            Set
                Me("chkTopicsInAgenda") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.vendor.example/update.php?pid=")>  _
        Public Property updateInfoUrl() As String
            Get
                Return CType(Me("updateInfoUrl"),String)
            End Get
            Set
                Me("updateInfoUrl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2003-12-31")>  _
        Public Property lastUpdateInfoRequest() As Date
            Get
                Return CType(Me("lastUpdateInfoRequest"),Date)
            End Get
            Set
                Me("lastUpdateInfoRequest") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property numberOfStandardSlideTitleText() As Integer
            Get
                Return CType(Me("numberOfStandardSlideTitleText"),Integer)
            End Get
            Set
                Me("numberOfStandardSlideTitleText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property firstRunAgendaSlides() As Boolean
            Get
                Return CType(Me("firstRunAgendaSlides"),Boolean)
            End Get
            Set
                Me("firstRunAgendaSlides") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property layoutTitleIndex() As Integer
            Get
                Return CType(Me("layoutTitleIndex"),Integer)
            End Get
            Set
                Me("layoutTitleIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property layoutTitleSlideIndex() As Integer
            Get
                Return CType(Me("layoutTitleSlideIndex"),Integer)
            End Get
            Set
                Me("layoutTitleSlideIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property layoutTitleSubTitleIndex() As Integer
            Get
                Return CType(Me("layoutTitleSubTitleIndex"),Integer)
            End Get
            Set
                Me("layoutTitleSubTitleIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property layoutTitleSubTitleOneContentIndex() As Integer
            Get
                Return CType(Me("layoutTitleSubTitleOneContentIndex"),Integer)
            End Get
            Set
                Me("layoutTitleSubTitleOneContentIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
        Public Property layoutTwoContentsNoTitleNoBorderIndex() As Integer
            Get
                Return CType(Me("layoutTwoContentsNoTitleNoBorderIndex"),Integer)
            End Get
            Set
                Me("layoutTwoContentsNoTitleNoBorderIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("7")>  _
        Public Property layoutTwoContentsTitleNoBorderIndex() As Integer
            Get
                Return CType(Me("layoutTwoContentsTitleNoBorderIndex"),Integer)
            End Get
            Set
                Me("layoutTwoContentsTitleNoBorderIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property layoutTwoContentsTitleLineIndex() As Integer
            Get
                Return CType(Me("layoutTwoContentsTitleLineIndex"),Integer)
            End Get
            Set
                Me("layoutTwoContentsTitleLineIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property layoutTwoContentsTitleBorderIndex() As Integer
            Get
                Return CType(Me("layoutTwoContentsTitleBorderIndex"),Integer)
            End Get
            Set
                Me("layoutTwoContentsTitleBorderIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("captionLeft")>  _
        Public Property halfLeftCaptionNameTagValue() As String
            Get
                Return CType(Me("halfLeftCaptionNameTagValue"),String)
            End Get
            Set
                Me("halfLeftCaptionNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("captionRight")>  _
        Public Property halfRightCaptionNameTagValue() As String
            Get
                Return CType(Me("halfRightCaptionNameTagValue"),String)
            End Get
            Set
                Me("halfRightCaptionNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("halfLeftNoTitleNoBorder")>  _
        Public Property halfLeftNoTitleNoBorderNameTagValue() As String
            Get
                Return CType(Me("halfLeftNoTitleNoBorderNameTagValue"),String)
            End Get
            Set
                Me("halfLeftNoTitleNoBorderNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("halfRightNoTitleNoBorder")>  _
        Public Property halfRightNoTitleNoBorderNameTagValue() As String
            Get
                Return CType(Me("halfRightNoTitleNoBorderNameTagValue"),String)
            End Get
            Set
                Me("halfRightNoTitleNoBorderNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("halfRightTitleNoBorder")>  _
        Public Property halfRightTitleNoBorderNameTagValue() As String
            Get
                Return CType(Me("halfRightTitleNoBorderNameTagValue"),String)
            End Get
            Set
                Me("halfRightTitleNoBorderNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("halfLeftTitleNoBorder")>  _
        Public Property halfLeftTitleNoBorderNameTagValue() As String
            Get
                Return CType(Me("halfLeftTitleNoBorderNameTagValue"),String)
            End Get
            Set
                Me("halfLeftTitleNoBorderNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("halfRightTitleBorder")>  _
        Public Property halfRightTitleBorderNameTagValue() As String
            Get
                Return CType(Me("halfRightTitleBorderNameTagValue"),String)
            End Get
            Set
                Me("halfRightTitleBorderNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("halfLeftTitleBorder")>  _
        Public Property halfLeftTitleBorderNameTagValue() As String
            Get
                Return CType(Me("halfLeftTitleBorderNameTagValue"),String)
            End Get
            Set
                Me("halfLeftTitleBorderNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("halfLeftTitleLine")>  _
        Public Property halfLeftTitleLineNameTagValue() As String
            Get
                Return CType(Me("halfLeftTitleLineNameTagValue"),String)
            End Get
            Set
                Me("halfLeftTitleLineNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("halfRightTitleLine")>  _
        Public Property halfRightTitleLineNameTagValue() As String
            Get
                Return CType(Me("halfRightTitleLineNameTagValue"),String)
            End Get
            Set
                Me("halfRightTitleLineNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("lineRight")>  _
        Public Property halfRightLineNameTagValue() As String
            Get
                Return CType(Me("halfRightLineNameTagValue"),String)
            End Get
            Set
                Me("halfRightLineNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("lineLeft")>  _
        Public Property halfLeftLineNameTagValue() As String
            Get
                Return CType(Me("halfLeftLineNameTagValue"),String)
            End Get
            Set
                Me("halfLeftLineNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("title")>  _
        Public Property titleNameTagValue() As String
            Get
                Return CType(Me("titleNameTagValue"),String)
            End Get
            Set
                Me("titleNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("full")>  _
        Public Property fullNameTagValue() As String
            Get
                Return CType(Me("fullNameTagValue"),String)
            End Get
            Set
                Me("fullNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Office2007")>  _
        Public Property startVersionValue() As String
            Get
                Return CType(Me("startVersionValue"),String)
            End Get
            Set
                Me("startVersionValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property customerName() As String
            Get
                Return CType(Me("customerName"),String)
            End Get
            Set
                Me("customerName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property customerId() As String
            Get
                Return CType(Me("customerId"),String)
            End Get
            Set
                Me("customerId") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("www.vendor.example")>  _
        Public Property updateLinkURL() As String
            Get
                Return CType(Me("updateLinkURL"),String)
            End Get
            Set
                Me("updateLinkURL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.vendor.example/license.php")>  _
        Public Property licensingQueryString() As String
            Get
                Return CType(Me("licensingQueryString"),String)
            End Get
            Set
                Me("licensingQueryString") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property chkTopOnTpDuplicate() As Boolean
            Get
                Return CType(Me("chkTopOnTpDuplicate"),Boolean)
            End Get
            Set
                Me("chkTopOnTpDuplicate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property nudCopiesOnTpDuplicate() As Decimal
            Get
                Return CType(Me("nudCopiesOnTpDuplicate"),Decimal)
            End Get
            Set
                Me("nudCopiesOnTpDuplicate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property nudAngelOnInsertArrows() As Decimal
            Get
                Return CType(Me("nudAngelOnInsertArrows"),Decimal)
            End Get
            Set
                Me("nudAngelOnInsertArrows") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property firstCallForActivation() As Boolean
            Get
                Return CType(Me("firstCallForActivation"),Boolean)
            End Get
            Set
                Me("firstCallForActivation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarter")>  _
        Public Property quarterNameTagStart() As String
            Get
                Return CType(Me("quarterNameTagStart"),String)
            End Get
            Set
                Me("quarterNameTagStart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionBorderCaptionTopLeft")>  _
        Public Property quarterCaptionBorderTopLeftCaptionNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionBorderTopLeftCaptionNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionBorderTopLeftCaptionNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionBorderCaptionTopRight")>  _
        Public Property quarterCaptionBorderTopRightCaptionNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionBorderTopRightCaptionNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionBorderTopRightCaptionNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionBorderCaptionBottomLeft")>  _
        Public Property quarterCaptionBorderBottomLeftCaptionNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionBorderBottomLeftCaptionNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionBorderBottomLeftCaptionNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionBorderCaptionBottomRight")>  _
        Public Property quarterCaptionBorderBottomRightCaptionNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionBorderBottomRightCaptionNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionBorderBottomRightCaptionNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionNoBorderCaptionTopLeft")>  _
        Public Property quarterCaptionNoBorderTopLeftCaptionNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionNoBorderTopLeftCaptionNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionNoBorderTopLeftCaptionNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionNoBorderCaptionTopRight")>  _
        Public Property quarterCaptionNoBorderTopRightCaptionNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionNoBorderTopRightCaptionNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionNoBorderTopRightCaptionNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionNoBorderCaptionBottomLeft")>  _
        Public Property quarterCaptionNoBorderBottomLeftCaptionNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionNoBorderBottomLeftCaptionNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionNoBorderBottomLeftCaptionNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionNoBorderCaptionBottomRight")>  _
        Public Property quarterCaptionNoBorderBottomRightCaptionNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionNoBorderBottomRightCaptionNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionNoBorderBottomRightCaptionNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionBorderBodyTopLeft")>  _
        Public Property quarterCaptionBorderTopLeftBodyNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionBorderTopLeftBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionBorderTopLeftBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionBorderBodyTopRight")>  _
        Public Property quarterCaptionBorderTopRightBodyNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionBorderTopRightBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionBorderTopRightBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionBorderBodyBottomLeft")>  _
        Public Property quarterCaptionBorderBottomLeftBodyNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionBorderBottomLeftBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionBorderBottomLeftBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionBorderBodyBottomRight")>  _
        Public Property quarterCaptionBorderBottomRightBodyNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionBorderBottomRightBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionBorderBottomRightBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionNoBorderBodyTopLeft")>  _
        Public Property quarterCaptionNoBorderTopLeftBodyNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionNoBorderTopLeftBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionNoBorderTopLeftBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionNoBorderBodyTopRight")>  _
        Public Property quarterCaptionNoBorderTopRightBodyNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionNoBorderTopRightBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionNoBorderTopRightBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionNoBorderBodyBottomLeft")>  _
        Public Property quarterCaptionNoBorderBottomLeftBodyNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionNoBorderBottomLeftBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionNoBorderBottomLeftBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionNoBorderBodyBottomRight")>  _
        Public Property quarterCaptionNoBorderBottomRightBodyNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionNoBorderBottomRightBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionNoBorderBottomRightBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterNoCaptionBorderBodyTopLeft")>  _
        Public Property quarterNoCaptionBorderTopLeftBodyNameTagValue() As String
            Get
                Return CType(Me("quarterNoCaptionBorderTopLeftBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterNoCaptionBorderTopLeftBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterNoCaptionBorderBodyTopRight")>  _
        Public Property quarterNoCaptionBorderTopRightBodyNameTagValue() As String
            Get
                Return CType(Me("quarterNoCaptionBorderTopRightBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterNoCaptionBorderTopRightBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterNoCaptionBorderBodyBottomLeft")>  _
        Public Property quarterNoCaptionBorderBottomLeftBodyNameTagValue() As String
            Get
                Return CType(Me("quarterNoCaptionBorderBottomLeftBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterNoCaptionBorderBottomLeftBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterNoCaptionBorderBodyBottomRight")>  _
        Public Property quarterNoCaptionBorderBottomRightBodyNameTagValue() As String
            Get
                Return CType(Me("quarterNoCaptionBorderBottomRightBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterNoCaptionBorderBottomRightBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterNoCaptionNoBorderBodyTopLeft")>  _
        Public Property quarterNoCaptionNoBorderTopLeftBodyNameTagValue() As String
            Get
                Return CType(Me("quarterNoCaptionNoBorderTopLeftBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterNoCaptionNoBorderTopLeftBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterNoCaptionNoBorderBodyTopRight")>  _
        Public Property quarterNoCaptionNoBorderTopRightBodyNameTagValue() As String
            Get
                Return CType(Me("quarterNoCaptionNoBorderTopRightBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterNoCaptionNoBorderTopRightBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterNoCaptionNoBorderBodyBottomLeft")>  _
        Public Property quarterNoCaptionNoBorderBottomLeftBodyNameTagValue() As String
            Get
                Return CType(Me("quarterNoCaptionNoBorderBottomLeftBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterNoCaptionNoBorderBottomLeftBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterNoCaptionNoBorderBodyBottomRight")>  _
        Public Property quarterNoCaptionNoBorderBottomRightBodyNameTagValue() As String
            Get
                Return CType(Me("quarterNoCaptionNoBorderBottomRightBodyNameTagValue"),String)
            End Get
            Set
                Me("quarterNoCaptionNoBorderBottomRightBodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property layoutQuarterCaptionBorderIndex() As Integer
            Get
                Return CType(Me("layoutQuarterCaptionBorderIndex"),Integer)
            End Get
            Set
                Me("layoutQuarterCaptionBorderIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("11")>  _
        Public Property layoutQuarterCaptionNoBorderIndex() As Integer
            Get
                Return CType(Me("layoutQuarterCaptionNoBorderIndex"),Integer)
            End Get
            Set
                Me("layoutQuarterCaptionNoBorderIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property layoutQuarterNoCaptionBorderIndex() As Integer
            Get
                Return CType(Me("layoutQuarterNoCaptionBorderIndex"),Integer)
            End Get
            Set
                Me("layoutQuarterNoCaptionBorderIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("13")>  _
        Public Property layoutQuarterNoCaptionNoBorderIndex() As Integer
            Get
                Return CType(Me("layoutQuarterNoCaptionNoBorderIndex"),Integer)
            End Get
            Set
                Me("layoutQuarterNoCaptionNoBorderIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterNoCaptionNoBorder")>  _
        Public Property quarterNoCaptionNoBorderNameTagValue() As String
            Get
                Return CType(Me("quarterNoCaptionNoBorderNameTagValue"),String)
            End Get
            Set
                Me("quarterNoCaptionNoBorderNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterNoCaptionBorder")>  _
        Public Property quarterNoCaptionBorderNameTagValue() As String
            Get
                Return CType(Me("quarterNoCaptionBorderNameTagValue"),String)
            End Get
            Set
                Me("quarterNoCaptionBorderNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionNoBorder")>  _
        Public Property quarterCaptionNoBorderNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionNoBorderNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionNoBorderNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionBorderTopLeft")>  _
        Public Property quarterCaptionBorderTopLeftNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionBorderTopLeftNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionBorderTopLeftNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionBorderTopRight")>  _
        Public Property quarterCaptionBorderTopRightNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionBorderTopRightNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionBorderTopRightNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionBorderBottomLeft")>  _
        Public Property quarterCaptionBorderBottomLeftNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionBorderBottomLeftNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionBorderBottomLeftNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionBorderBottomRight")>  _
        Public Property quarterCaptionBorderBottomRightNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionBorderBottomRightNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionBorderBottomRightNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionNoBorderTopLeft")>  _
        Public Property quarterCaptionNoBorderTopLeftNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionNoBorderTopLeftNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionNoBorderTopLeftNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionNoBorderTopRight")>  _
        Public Property quarterCaptionNoBorderTopRightNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionNoBorderTopRightNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionNoBorderTopRightNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionNoBorderBottomLeft")>  _
        Public Property quarterCaptionNoBorderBottomLeftNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionNoBorderBottomLeftNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionNoBorderBottomLeftNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("quarterCaptionNoBorderBottomRight")>  _
        Public Property quarterCaptionNoBorderBottomRightNameTagValue() As String
            Get
                Return CType(Me("quarterCaptionNoBorderBottomRightNameTagValue"),String)
            End Get
            Set
                Me("quarterCaptionNoBorderBottomRightNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property layoutTitleOneContentIndex() As Integer
            Get
                Return CType(Me("layoutTitleOneContentIndex"),Integer)
            End Get
            Set
                Me("layoutTitleOneContentIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property writeLogEntry() As Boolean
            Get
                Return CType(Me("writeLogEntry"),Boolean)
            End Get
            Set
                Me("writeLogEntry") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property selectedNode() As String
            Get
                Return CType(Me("selectedNode"),String)
            End Get
            Set
                Me("selectedNode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property slideSearchString() As String
            Get
                Return CType(Me("slideSearchString"),String)
            End Get
            Set
                Me("slideSearchString") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property loadPresentationsAsync() As Boolean
            Get
                Return CType(Me("loadPresentationsAsync"),Boolean)
            End Get
            Set
                Me("loadPresentationsAsync") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property askForUpdates() As Boolean
            Get
                Return CType(Me("askForUpdates"),Boolean)
            End Get
            Set
                Me("askForUpdates") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property dontLoadPresentations() As Boolean
            Get
                Return CType(Me("dontLoadPresentations"),Boolean)
            End Get
            Set
                Me("dontLoadPresentations") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property slideBrowserActivePage() As Integer
            Get
                Return CType(Me("slideBrowserActivePage"),Integer)
            End Get
            Set
                Me("slideBrowserActivePage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("72")>  _
        Public Property thumbNailWidth() As Integer
            Get
                Return CType(Me("thumbNailWidth"),Integer)
            End Get
            Set
                Me("thumbNailWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("54")>  _
        Public Property thumbNailHeight() As Integer
            Get
                Return CType(Me("thumbNailHeight"),Integer)
            End Get
            Set
                Me("thumbNailHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
        Public Property thumbNailColumnsCount() As Integer
            Get
                Return CType(Me("thumbNailColumnsCount"),Integer)
            End Get
            Set
                Me("thumbNailColumnsCount") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("myObjects")>  _
        Public Property myObjectsEmptyCategoryName() As String
            Get
                Return CType(Me("myObjectsEmptyCategoryName"),String)
            End Get
            Set
                Me("myObjectsEmptyCategoryName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.vendor.example/Know-how")>  _
        Public Property knowHowLink() As String
            Get
                Return CType(Me("knowHowLink"),String)
            End Get
            Set
                Me("knowHowLink") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.vendor.example")>  _
        Public Property tutorialsLink() As String
            Get
                Return CType(Me("tutorialsLink"),String)
            End Get
            Set
                Me("tutorialsLink") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property shapeNumberOfObjects() As Integer
            Get
                Return CType(Me("shapeNumberOfObjects"),Integer)
            End Get
            Set
                Me("shapeNumberOfObjects") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightSteelBlue")>  _
        Public Property labelForDisabledThumbnailsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("labelForDisabledThumbnailsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("labelForDisabledThumbnailsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("text.xml")>  _
        Public Property textBoxesXMLDoc() As String
            Get
                Return CType(Me("textBoxesXMLDoc"),String)
            End Get
            Set
                Me("textBoxesXMLDoc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("urn:pelviVio:alsaLin:basic:outline:2011")>  _
        Public Property outlineNamespaceUrn() As String
            Get
                Return CType(Me("outlineNamespaceUrn"),String)
            End Get
            Set
                Me("outlineNamespaceUrn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("urn:pelviVio:alsaLin:basic:agenda:2011")>  _
        Public Property agendaNamespaceUrn() As String
            Get
                Return CType(Me("agendaNamespaceUrn"),String)
            End Get
            Set
                Me("agendaNamespaceUrn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property outlineNumberingChapterPagenumberObjectsSlideNumber() As Integer
            Get
                Return CType(Me("outlineNumberingChapterPagenumberObjectsSlideNumber"),Integer)
            End Get
            Set
                Me("outlineNumberingChapterPagenumberObjectsSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineItemMarker")>  _
        Public Property outlineItemMarkerNameTagValue() As String
            Get
                Return CType(Me("outlineItemMarkerNameTagValue"),String)
            End Get
            Set
                Me("outlineItemMarkerNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineAktivItemNumber")>  _
        Public Property outlineAktivItemNumberNameTagValue() As String
            Get
                Return CType(Me("outlineAktivItemNumberNameTagValue"),String)
            End Get
            Set
                Me("outlineAktivItemNumberNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineAktivItem")>  _
        Public Property outlineAktivItemNameTagValue() As String
            Get
                Return CType(Me("outlineAktivItemNameTagValue"),String)
            End Get
            Set
                Me("outlineAktivItemNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineAktivItemPageNumber")>  _
        Public Property outlineAktivItemPageNumberNameTagValue() As String
            Get
                Return CType(Me("outlineAktivItemPageNumberNameTagValue"),String)
            End Get
            Set
                Me("outlineAktivItemPageNumberNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineNotAktivItemNumber")>  _
        Public Property outlineNotAktivItemNumberNameTagValue() As String
            Get
                Return CType(Me("outlineNotAktivItemNumberNameTagValue"),String)
            End Get
            Set
                Me("outlineNotAktivItemNumberNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineNotAktivItem")>  _
        Public Property outlineNotAktivItemNameTagValue() As String
            Get
                Return CType(Me("outlineNotAktivItemNameTagValue"),String)
            End Get
            Set
                Me("outlineNotAktivItemNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineNotAktivItemPageNumber")>  _
        Public Property outlineNotAktivItemPageNumberNameTagValue() As String
            Get
                Return CType(Me("outlineNotAktivItemPageNumberNameTagValue"),String)
            End Get
            Set
                Me("outlineNotAktivItemPageNumberNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineSubItemMarker")>  _
        Public Property outlineSubItemMarkerNameTagValue() As String
            Get
                Return CType(Me("outlineSubItemMarkerNameTagValue"),String)
            End Get
            Set
                Me("outlineSubItemMarkerNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineAktivSubItem")>  _
        Public Property outlineAktivSubItemNameTagValue() As String
            Get
                Return CType(Me("outlineAktivSubItemNameTagValue"),String)
            End Get
            Set
                Me("outlineAktivSubItemNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineAktivSubItemPageNumber")>  _
        Public Property outlineAktivSubItemPageNumberNameTagValue() As String
            Get
                Return CType(Me("outlineAktivSubItemPageNumberNameTagValue"),String)
            End Get
            Set
                Me("outlineAktivSubItemPageNumberNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineNotAktivSubItem")>  _
        Public Property outlineNotAktivSubItemNameTagValue() As String
            Get
                Return CType(Me("outlineNotAktivSubItemNameTagValue"),String)
            End Get
            Set
                Me("outlineNotAktivSubItemNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineNotAktivSubItemPageNumber")>  _
        Public Property outlineNotAktivSubItemPageNumberNameTagValue() As String
            Get
                Return CType(Me("outlineNotAktivSubItemPageNumberNameTagValue"),String)
            End Get
            Set
                Me("outlineNotAktivSubItemPageNumberNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("13")>  _
        Public Property outlineTempSlideNumber() As Integer
            Get
                Return CType(Me("outlineTempSlideNumber"),Integer)
            End Get
            Set
                Me("outlineTempSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("slideNumber")>  _
        Public Property slideNumberNameTagValue() As String
            Get
                Return CType(Me("slideNumberNameTagValue"),String)
            End Get
            Set
                Me("slideNumberNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property outlineNumberingChapterObjectsSlideNumber() As Integer
            Get
                Return CType(Me("outlineNumberingChapterObjectsSlideNumber"),Integer)
            End Get
            Set
                Me("outlineNumberingChapterObjectsSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property outlineChapterObjectsSlideNumber() As Integer
            Get
                Return CType(Me("outlineChapterObjectsSlideNumber"),Integer)
            End Get
            Set
                Me("outlineChapterObjectsSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property outlineChapterPageNumberObjectsSlideNumber() As Integer
            Get
                Return CType(Me("outlineChapterPageNumberObjectsSlideNumber"),Integer)
            End Get
            Set
                Me("outlineChapterPageNumberObjectsSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineItemPageNumberMarker")>  _
        Public Property outlineItemPageNumberMarkerNameTagValue() As String
            Get
                Return CType(Me("outlineItemPageNumberMarkerNameTagValue"),String)
            End Get
            Set
                Me("outlineItemPageNumberMarkerNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineSubItemPageNumberMarker")>  _
        Public Property outlineSubItemPageNumberMarkerNameTagValue() As String
            Get
                Return CType(Me("outlineSubItemPageNumberMarkerNameTagValue"),String)
            End Get
            Set
                Me("outlineSubItemPageNumberMarkerNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineSlideNumberPlaceholder")>  _
        Public Property outlineSlideNumberPlaceholderNameTagValue() As String
            Get
                Return CType(Me("outlineSlideNumberPlaceholderNameTagValue"),String)
            End Get
            Set
                Me("outlineSlideNumberPlaceholderNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("outlineTitle")>  _
        Public Property outlineTitleNameTagValue() As String
            Get
                Return CType(Me("outlineTitleNameTagValue"),String)
            End Get
            Set
                Me("outlineTitleNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property agendaClockThemaResponsibleLocationSlideNumber() As Integer
            Get
                Return CType(Me("agendaClockThemaResponsibleLocationSlideNumber"),Integer)
            End Get
            Set
                Me("agendaClockThemaResponsibleLocationSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaItemTime")>  _
        Public Property agendaItemTimeNameTagValue() As String
            Get
                Return CType(Me("agendaItemTimeNameTagValue"),String)
            End Get
            Set
                Me("agendaItemTimeNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaItemResponsible")>  _
        Public Property agendaItemResponsibleNameTagValue() As String
            Get
                Return CType(Me("agendaItemResponsibleNameTagValue"),String)
            End Get
            Set
                Me("agendaItemResponsibleNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaItemLocation")>  _
        Public Property agendaItemLocationNameTagValue() As String
            Get
                Return CType(Me("agendaItemLocationNameTagValue"),String)
            End Get
            Set
                Me("agendaItemLocationNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaItem")>  _
        Public Property agendaItemNameTagValue1() As String
            Get
                Return CType(Me("agendaItemNameTagValue1"),String)
            End Get
            Set
                Me("agendaItemNameTagValue1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
        Public Property agendaClockThemaResponsibleSlideNumber() As Integer
            Get
                Return CType(Me("agendaClockThemaResponsibleSlideNumber"),Integer)
            End Get
            Set
                Me("agendaClockThemaResponsibleSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("7")>  _
        Public Property agendaClockThemaLocationSlideNumber() As Integer
            Get
                Return CType(Me("agendaClockThemaLocationSlideNumber"),Integer)
            End Get
            Set
                Me("agendaClockThemaLocationSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property agendaThemaResponsibleLocationSlideNumber() As Integer
            Get
                Return CType(Me("agendaThemaResponsibleLocationSlideNumber"),Integer)
            End Get
            Set
                Me("agendaThemaResponsibleLocationSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property agendaThemaResponsibleSlideNumber() As Integer
            Get
                Return CType(Me("agendaThemaResponsibleSlideNumber"),Integer)
            End Get
            Set
                Me("agendaThemaResponsibleSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property agendaThemaLocationSlideNumber() As Integer
            Get
                Return CType(Me("agendaThemaLocationSlideNumber"),Integer)
            End Get
            Set
                Me("agendaThemaLocationSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaItemTimeMarker")>  _
        Public Property agendaItemTimeMarkerNameTagValue() As String
            Get
                Return CType(Me("agendaItemTimeMarkerNameTagValue"),String)
            End Get
            Set
                Me("agendaItemTimeMarkerNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaItemResponsibleMarker")>  _
        Public Property agendaItemResponsibleMarkerNameTagValue() As String
            Get
                Return CType(Me("agendaItemResponsibleMarkerNameTagValue"),String)
            End Get
            Set
                Me("agendaItemResponsibleMarkerNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaItemLocationMarker")>  _
        Public Property agendaItemLocationMarkerNameTagValue() As String
            Get
                Return CType(Me("agendaItemLocationMarkerNameTagValue"),String)
            End Get
            Set
                Me("agendaItemLocationMarkerNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("11")>  _
        Public Property agendaClockThemaSlideNumber() As Integer
            Get
                Return CType(Me("agendaClockThemaSlideNumber"),Integer)
            End Get
            Set
                Me("agendaClockThemaSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property agendaThemaSlideNumber() As Integer
            Get
                Return CType(Me("agendaThemaSlideNumber"),Integer)
            End Get
            Set
                Me("agendaThemaSlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("urn:pelvivio:alsaLin:agendaTemplate")>  _
        Public Property agendaTemplateNamespaceUrn() As String
            Get
                Return CType(Me("agendaTemplateNamespaceUrn"),String)
            End Get
            Set
                Me("agendaTemplateNamespaceUrn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("sample.agenda")>  _
        Public Property agendaSampleFile() As String
            Get
                Return CType(Me("agendaSampleFile"),String)
            End Get
            Set
                Me("agendaSampleFile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("sample.outline")>  _
        Public Property outlineSampleFile() As String
            Get
                Return CType(Me("outlineSampleFile"),String)
            End Get
            Set
                Me("outlineSampleFile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("urn:pelviVio:alsaLin:basic:agendaSlidePosition:2011")>  _
        Public Property agendaSlidePositionNamespaceUrn() As String
            Get
                Return CType(Me("agendaSlidePositionNamespaceUrn"),String)
            End Get
            Set
                Me("agendaSlidePositionNamespaceUrn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("urn:pelviVio:alsaLin:basic:outlineSlidePosition:2011")>  _
        Public Property outlineSlidePositionNamespaceUrn() As String
            Get
                Return CType(Me("outlineSlidePositionNamespaceUrn"),String)
            End Get
            Set
                Me("outlineSlidePositionNamespaceUrn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.32")>  _
        Public Property spaceBefeoreChapter() As Double
            Get
                Return CType(Me("spaceBefeoreChapter"),Double)
            End Get
            Set
                Me("spaceBefeoreChapter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.43")>  _
        Public Property spaceAfterChapter() As Double
            Get
                Return CType(Me("spaceAfterChapter"),Double)
            End Get
            Set
                Me("spaceAfterChapter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.32")>  _
        Public Property spaceBeforeSubChapter() As Double
            Get
                Return CType(Me("spaceBeforeSubChapter"),Double)
            End Get
            Set
                Me("spaceBeforeSubChapter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.11")>  _
        Public Property spaceAfterSubChapter() As Double
            Get
                Return CType(Me("spaceAfterSubChapter"),Double)
            End Get
            Set
                Me("spaceAfterSubChapter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaOverviewItemTime")>  _
        Public Property agendaOverviewItemTimeNameTagValue() As String
            Get
                Return CType(Me("agendaOverviewItemTimeNameTagValue"),String)
            End Get
            Set
                Me("agendaOverviewItemTimeNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaOverviewItemThema")>  _
        Public Property agendaOverviewItemThemaNameTagValue() As String
            Get
                Return CType(Me("agendaOverviewItemThemaNameTagValue"),String)
            End Get
            Set
                Me("agendaOverviewItemThemaNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaOverviewItemResponsible")>  _
        Public Property agendaOverviewItemResponsibleNameTagValue() As String
            Get
                Return CType(Me("agendaOverviewItemResponsibleNameTagValue"),String)
            End Get
            Set
                Me("agendaOverviewItemResponsibleNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("agendaOverviewItemLocation")>  _
        Public Property agendaOverviewItemLocationNameTagValue() As String
            Get
                Return CType(Me("agendaOverviewItemLocationNameTagValue"),String)
            End Get
            Set
                Me("agendaOverviewItemLocationNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property chkTopicsInOutline() As String
            Get
                Return CType(Me("chkTopicsInOutline"),String)
            End Get
            Set
                Me("chkTopicsInOutline") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("14")>  _
        Public Property bodySlideNumber() As Integer
            Get
                Return CType(Me("bodySlideNumber"),Integer)
            End Get
            Set
                Me("bodySlideNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("body")>  _
        Public Property bodyNameTagValue() As String
            Get
                Return CType(Me("bodyNameTagValue"),String)
            End Get
            Set
                Me("bodyNameTagValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property selectedTabPage() As Integer
            Get
                Return CType(Me("selectedTabPage"),Integer)
            End Get
            Set
                Me("selectedTabPage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property updateMySlidesXml() As Boolean
            Get
                Return CType(Me("updateMySlidesXml"),Boolean)
            End Get
            Set
                Me("updateMySlidesXml") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.FenneRix.My.MySettings
            Get
                Return Global.FenneRix.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace

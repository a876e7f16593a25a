Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("FenneRix.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property actionsMenuLabel() As String
            Get
                Return ResourceManager.GetString("actionsMenuLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property activationLabel() As String
            Get
                Return ResourceManager.GetString("activationLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property activationScreentip() As String
            Get
                Return ResourceManager.GetString("activationScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property activationSupertip() As String
            Get
                Return ResourceManager.GetString("activationSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property adjustArrowScreentip() As String
            Get
                Return ResourceManager.GetString("adjustArrowScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property adjustArrowSupertip() As String
            Get
                Return ResourceManager.GetString("adjustArrowSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property adjustCornerScreenTip() As String
            Get
                Return ResourceManager.GetString("adjustCornerScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property adjustCornerSupertip() As String
            Get
                Return ResourceManager.GetString("adjustCornerSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property adjustGroupLabel() As String
            Get
                Return ResourceManager.GetString("adjustGroupLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property agendaChapterName() As String
            Get
                Return ResourceManager.GetString("agendaChapterName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property agendaLabel() As String
            Get
                Return ResourceManager.GetString("agendaLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property agendaLibraryPath() As String
            Get
                Return ResourceManager.GetString("agendaLibraryPath", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property agendaLocationTitle() As String
            Get
                Return ResourceManager.GetString("agendaLocationTitle", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property agendaPersonTitle() As String
            Get
                Return ResourceManager.GetString("agendaPersonTitle", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property agendaSampleFile() As String
            Get
                Return ResourceManager.GetString("agendaSampleFile", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property agendaScreentip() As String
            Get
                Return ResourceManager.GetString("agendaScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property agendaSubchapterName() As String
            Get
                Return ResourceManager.GetString("agendaSubchapterName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property agendaSubjectTitle() As String
            Get
                Return ResourceManager.GetString("agendaSubjectTitle", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property agendaSupertip() As String
            Get
                Return ResourceManager.GetString("agendaSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property agendaTemplateName() As String
            Get
                Return ResourceManager.GetString("agendaTemplateName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property agreementName() As String
            Get
                Return ResourceManager.GetString("agreementName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Am_Gitternetz_ausrichten() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Am_Gitternetz_ausrichten", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Andocken_an_linkes_Objekt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Andocken_an_linkes_Objekt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Andocken_an_oberes_Objekt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Andocken_an_oberes_Objekt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Andocken_an_rechtes_Objekt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Andocken_an_rechtes_Objekt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Andocken_an_unteres_Objekt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Andocken_an_unteres_Objekt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property angleMeasure() As String
            Get
                Return ResourceManager.GetString("angleMeasure", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property applyBothScreentip() As String
            Get
                Return ResourceManager.GetString("applyBothScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property applyBothSupertip() As String
            Get
                Return ResourceManager.GetString("applyBothSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property applyHeightScreenTip() As String
            Get
                Return ResourceManager.GetString("applyHeightScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property applyHeightSupertip() As String
            Get
                Return ResourceManager.GetString("applyHeightSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property applyWidthScreenTip() As String
            Get
                Return ResourceManager.GetString("applyWidthScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property applyWidthSupertip() As String
            Get
                Return ResourceManager.GetString("applyWidthSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property arrowsInRectangleLabel() As String
            Get
                Return ResourceManager.GetString("arrowsInRectangleLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property arrowsInRectangleScreentip() As String
            Get
                Return ResourceManager.GetString("arrowsInRectangleScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property arrowsInRectangleSuperTip() As String
            Get
                Return ResourceManager.GetString("arrowsInRectangleSuperTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property at() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("at", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property atLabel() As String
            Get
                Return ResourceManager.GetString("atLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Ausgewaehltes_Objekt_vervielfaeltigen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ausgewaehltes_Objekt_vervielfaeltigen", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property autoFormsLabel() As String
            Get
                Return ResourceManager.GetString("autoFormsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property backupLabel() As String
            Get
                Return ResourceManager.GetString("backupLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property basicStandardsPresentationFullName() As String
            Get
                Return ResourceManager.GetString("basicStandardsPresentationFullName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Bild() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bild", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bottomLeftLabel() As String
            Get
                Return ResourceManager.GetString("bottomLeftLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property bottomRightLabel() As String
            Get
                Return ResourceManager.GetString("bottomRightLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Breite_wie_erstes_Objekt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Breite_wie_erstes_Objekt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ch", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property chapterLabel() As String
            Get
                Return ResourceManager.GetString("chapterLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property chartDataGroupLabel() As String
            Get
                Return ResourceManager.GetString("chartDataGroupLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property chartOptionsGroupLabel() As String
            Get
                Return ResourceManager.GetString("chartOptionsGroupLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property chartsLabel() As String
            Get
                Return ResourceManager.GetString("chartsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property chartsLibraryPath() As String
            Get
                Return ResourceManager.GetString("chartsLibraryPath", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property chartsScreenTip() As String
            Get
                Return ResourceManager.GetString("chartsScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property chartsSupertip() As String
            Get
                Return ResourceManager.GetString("chartsSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property chartsXmlDoc() As String
            Get
                Return ResourceManager.GetString("chartsXmlDoc", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property chartToolsLabel() As String
            Get
                Return ResourceManager.GetString("chartToolsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property chLabel() As String
            Get
                Return ResourceManager.GetString("chLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property clearAnimationsLabel() As String
            Get
                Return ResourceManager.GetString("clearAnimationsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property clearAnimationsScreenTip() As String
            Get
                Return ResourceManager.GetString("clearAnimationsScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property clearAnimationsSuperTip() As String
            Get
                Return ResourceManager.GetString("clearAnimationsSuperTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property clearNotesLabel() As String
            Get
                Return ResourceManager.GetString("clearNotesLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property clearNotesScreenTip() As String
            Get
                Return ResourceManager.GetString("clearNotesScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property clearNotesSuperTip() As String
            Get
                Return ResourceManager.GetString("clearNotesSuperTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property confidentialLabel() As String
            Get
                Return ResourceManager.GetString("confidentialLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property contentMenuLabel() As String
            Get
                Return ResourceManager.GetString("contentMenuLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property contentMenuScreentip() As String
            Get
                Return ResourceManager.GetString("contentMenuScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property contentMenuSupertip() As String
            Get
                Return ResourceManager.GetString("contentMenuSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property corporateChartsFolder() As String
            Get
                Return ResourceManager.GetString("corporateChartsFolder", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property corporateChartsXmlDoc() As String
            Get
                Return ResourceManager.GetString("corporateChartsXmlDoc", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property corporateObjectsFolder() As String
            Get
                Return ResourceManager.GetString("corporateObjectsFolder", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property corporateObjectsXmlDoc() As String
            Get
                Return ResourceManager.GetString("corporateObjectsXmlDoc", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property corporatePicturesFolder() As String
            Get
                Return ResourceManager.GetString("corporatePicturesFolder", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property corporatePicturesXmlDoc() As String
            Get
                Return ResourceManager.GetString("corporatePicturesXmlDoc", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property corporateAlsaLinFolder() As String
            Get
                Return ResourceManager.GetString("corporateAlsaLinFolder", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property corporateSlidesFolder() As String
            Get
                Return ResourceManager.GetString("corporateSlidesFolder", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property corporateSlidesXmlDoc() As String
            Get
                Return ResourceManager.GetString("corporateSlidesXmlDoc", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property de() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("de", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property deLabel() As String
            Get
                Return ResourceManager.GetString("deLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Design_anwenden_Magicstab() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Design_anwenden_Magicstab", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property designGroupLabel() As String
            Get
                Return ResourceManager.GetString("designGroupLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property designLabel() As String
            Get
                Return ResourceManager.GetString("designLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property designName() As String
            Get
                Return ResourceManager.GetString("designName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property designScreentip() As String
            Get
                Return ResourceManager.GetString("designScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property designSupertip() As String
            Get
                Return ResourceManager.GetString("designSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property dockBottomScreentip() As String
            Get
                Return ResourceManager.GetString("dockBottomScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property dockBottomSupertip() As String
            Get
                Return ResourceManager.GetString("dockBottomSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property dockLeftScreentip() As String
            Get
                Return ResourceManager.GetString("dockLeftScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property dockLeftSupertip() As String
            Get
                Return ResourceManager.GetString("dockLeftSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property dockRightScreentip() As String
            Get
                Return ResourceManager.GetString("dockRightScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property dockRightSupertip() As String
            Get
                Return ResourceManager.GetString("dockRightSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property dockTopScreentip() As String
            Get
                Return ResourceManager.GetString("dockTopScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property dockTopSupertip() As String
            Get
                Return ResourceManager.GetString("dockTopSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property documentPropertiesLabel() As String
            Get
                Return ResourceManager.GetString("documentPropertiesLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property documentsPath() As String
            Get
                Return ResourceManager.GetString("documentsPath", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property draftLabel() As String
            Get
                Return ResourceManager.GetString("draftLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property drawingToolsLabel() As String
            Get
                Return ResourceManager.GetString("drawingToolsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property duplicateShapesScreentip() As String
            Get
                Return ResourceManager.GetString("duplicateShapesScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property duplicateShapesSupertip() As String
            Get
                Return ResourceManager.GetString("duplicateShapesSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property dynamicDesignName() As String
            Get
                Return ResourceManager.GetString("dynamicDesignName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Eckenrundung_angleichen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Eckenrundung_angleichen", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property editGroupLabel() As String
            Get
                Return ResourceManager.GetString("editGroupLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property firstArrows() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("firstArrows", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Folienbrowser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folienbrowser", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property footnoteLabel() As String
            Get
                Return ResourceManager.GetString("footnoteLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property formatTextGroupCLabel() As String
            Get
                Return ResourceManager.GetString("formatTextGroupCLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property formatTextGroupLabel() As String
            Get
                Return ResourceManager.GetString("formatTextGroupLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property formsLabel() As String
            Get
                Return ResourceManager.GetString("formsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property formsMenuScreentip() As String
            Get
                Return ResourceManager.GetString("formsMenuScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property formsMenuSupertip() As String
            Get
                Return ResourceManager.GetString("formsMenuSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property formsScreenTip() As String
            Get
                Return ResourceManager.GetString("formsScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fr", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property frLabel() As String
            Get
                Return ResourceManager.GetString("frLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property fullPageLabel() As String
            Get
                Return ResourceManager.GetString("fullPageLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property fullPageScreentip() As String
            Get
                Return ResourceManager.GetString("fullPageScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property fullPageSupertip() As String
            Get
                Return ResourceManager.GetString("fullPageSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property goInternetMenuLabel() As String
            Get
                Return ResourceManager.GetString("goInternetMenuLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property guideLinesScreentip() As String
            Get
                Return ResourceManager.GetString("guideLinesScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property guideLinesSupertip() As String
            Get
                Return ResourceManager.GetString("guideLinesSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property halfPageLabel() As String
            Get
                Return ResourceManager.GetString("halfPageLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property halfPageMenuScreentip() As String
            Get
                Return ResourceManager.GetString("halfPageMenuScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property halfPageMenuSupertip() As String
            Get
                Return ResourceManager.GetString("halfPageMenuSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property halfPageNoTitleNoBorderLeftLabel() As String
            Get
                Return ResourceManager.GetString("halfPageNoTitleNoBorderLeftLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property halfPageNoTitleNoBorderRightLabel() As String
            Get
                Return ResourceManager.GetString("halfPageNoTitleNoBorderRightLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property halfPageTitleBorderLeftLabel() As String
            Get
                Return ResourceManager.GetString("halfPageTitleBorderLeftLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property halfPageTitleBorderRightLabel() As String
            Get
                Return ResourceManager.GetString("halfPageTitleBorderRightLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property halfPageTitleLineLeftLabel() As String
            Get
                Return ResourceManager.GetString("halfPageTitleLineLeftLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property halfPageTitleLineRightLabel() As String
            Get
                Return ResourceManager.GetString("halfPageTitleLineRightLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property halfPageTitleNoBorderLeftLabel() As String
            Get
                Return ResourceManager.GetString("halfPageTitleNoBorderLeftLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property halfPageTitleNoBorderRightLabel() As String
            Get
                Return ResourceManager.GetString("halfPageTitleNoBorderRightLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Harvey_Ball_Minus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Harvey_Ball_Minus", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Harvey_Ball_Plus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Harvey_Ball_Plus", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property harvey0InsertLabel() As String
            Get
                Return ResourceManager.GetString("harvey0InsertLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property harvey1InsertLabel() As String
            Get
                Return ResourceManager.GetString("harvey1InsertLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property harvey2InsertLabel() As String
            Get
                Return ResourceManager.GetString("harvey2InsertLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property harvey3InsertLabel() As String
            Get
                Return ResourceManager.GetString("harvey3InsertLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property harvey4InsertLabel() As String
            Get
                Return ResourceManager.GetString("harvey4InsertLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property harvey5InsertLabel() As String
            Get
                Return ResourceManager.GetString("harvey5InsertLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property harvey6InsertLabel() As String
            Get
                Return ResourceManager.GetString("harvey6InsertLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property harvey7InsertLabel() As String
            Get
                Return ResourceManager.GetString("harvey7InsertLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property harvey8InsertLabel() As String
            Get
                Return ResourceManager.GetString("harvey8InsertLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property harveyMinusScreenTip() As String
            Get
                Return ResourceManager.GetString("harveyMinusScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property harveyMinusSupertip() As String
            Get
                Return ResourceManager.GetString("harveyMinusSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property harveyPlusScreenTip() As String
            Get
                Return ResourceManager.GetString("harveyPlusScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property harveyPlusSupertip() As String
            Get
                Return ResourceManager.GetString("harveyPlusSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property helpLabel() As String
            Get
                Return ResourceManager.GetString("helpLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property helpScreentip() As String
            Get
                Return ResourceManager.GetString("helpScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property helpSupertip() As String
            Get
                Return ResourceManager.GetString("helpSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property helpUrl() As String
            Get
                Return ResourceManager.GetString("helpUrl", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property hoch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hoch", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Hoehe_und_Breite_wie_erstes_Objekt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Hoehe_und_Breite_wie_erstes_Objekt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Hoehe_wie_erstes_Objekt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Hoehe_wie_erstes_Objekt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property infoLabel() As String
            Get
                Return ResourceManager.GetString("infoLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property infoScreentip() As String
            Get
                Return ResourceManager.GetString("infoScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property infoSupertip() As String
            Get
                Return ResourceManager.GetString("infoSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property insertGroupLabel() As String
            Get
                Return ResourceManager.GetString("insertGroupLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property inTrialVersionDeactivatedText() As String
            Get
                Return ResourceManager.GetString("inTrialVersionDeactivatedText", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Know_How_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Know_How_", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property knowHowLabel() As String
            Get
                Return ResourceManager.GetString("knowHowLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property knowHowScreenTip() As String
            Get
                Return ResourceManager.GetString("knowHowScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property knowHowSuperTip() As String
            Get
                Return ResourceManager.GetString("knowHowSuperTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property labelGroupLabel() As String
            Get
                Return ResourceManager.GetString("labelGroupLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property labelsGalleryLabel() As String
            Get
                Return ResourceManager.GetString("labelsGalleryLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property labelsGalleryScreentip() As String
            Get
                Return ResourceManager.GetString("labelsGalleryScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property labelsGallerySupertip() As String
            Get
                Return ResourceManager.GetString("labelsGallerySupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property layoutQarterPageCaptionBorder() As String
            Get
                Return ResourceManager.GetString("layoutQarterPageCaptionBorder", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property layoutQarterPageCaptionNoBorder() As String
            Get
                Return ResourceManager.GetString("layoutQarterPageCaptionNoBorder", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property layoutQarterPageNoCaptionBorder() As String
            Get
                Return ResourceManager.GetString("layoutQarterPageNoCaptionBorder", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property layoutQarterPageNoCaptionNoBorder() As String
            Get
                Return ResourceManager.GetString("layoutQarterPageNoCaptionNoBorder", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property layoutTitleOneContentName() As String
            Get
                Return ResourceManager.GetString("layoutTitleOneContentName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property layoutTwoContentsTitleBorderName() As String
            Get
                Return ResourceManager.GetString("layoutTwoContentsTitleBorderName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property layoutTwoContentsTitleLineName() As String
            Get
                Return ResourceManager.GetString("layoutTwoContentsTitleLineName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property layoutTwoContentsTitleNoBorderName() As String
            Get
                Return ResourceManager.GetString("layoutTwoContentsTitleNoBorderName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property lblDescriptionDefaultText() As String
            Get
                Return ResourceManager.GetString("lblDescriptionDefaultText", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property leftLabel() As String
            Get
                Return ResourceManager.GetString("leftLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property legendLabel() As String
            Get
                Return ResourceManager.GetString("legendLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property likeSymbolForRows() As String
            Get
                Return ResourceManager.GetString("likeSymbolForRows", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property lineDashScreenTip() As String
            Get
                Return ResourceManager.GetString("lineDashScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property lineNoLineScreenTip() As String
            Get
                Return ResourceManager.GetString("lineNoLineScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property lineRoundDotScreenTip() As String
            Get
                Return ResourceManager.GetString("lineRoundDotScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property lineScreenTip() As String
            Get
                Return ResourceManager.GetString("lineScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property lineSolidScreenTip() As String
            Get
                Return ResourceManager.GetString("lineSolidScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property links() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("links", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property manageMyObjectsLabel() As String
            Get
                Return ResourceManager.GetString("manageMyObjectsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Maske() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Maske", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property modifyTextGroupLabel() As String
            Get
                Return ResourceManager.GetString("modifyTextGroupLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgAgendaChanged() As String
            Get
                Return ResourceManager.GetString("msgAgendaChanged", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgBodyFound() As String
            Get
                Return ResourceManager.GetString("msgBodyFound", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgChartOverWrite() As String
            Get
                Return ResourceManager.GetString("msgChartOverWrite", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgChartSelected() As String
            Get
                Return ResourceManager.GetString("msgChartSelected", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgClosedConnection() As String
            Get
                Return ResourceManager.GetString("msgClosedConnection", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgConnected() As String
            Get
                Return ResourceManager.GetString("msgConnected", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgConnecting() As String
            Get
                Return ResourceManager.GetString("msgConnecting", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgDeleteAForm() As String
            Get
                Return ResourceManager.GetString("msgDeleteAForm", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgDeleteASlide() As String
            Get
                Return ResourceManager.GetString("msgDeleteASlide", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgDeleteEmptyCategories() As String
            Get
                Return ResourceManager.GetString("msgDeleteEmptyCategories", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgEndingLicense() As String
            Get
                Return ResourceManager.GetString("msgEndingLicense", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgError() As String
            Get
                Return ResourceManager.GetString("msgError", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgGeneralError() As String
            Get
                Return ResourceManager.GetString("msgGeneralError", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgInfoShopDemo() As String
            Get
                Return ResourceManager.GetString("msgInfoShopDemo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgInfoShopProlongation() As String
            Get
                Return ResourceManager.GetString("msgInfoShopProlongation", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgInternalError() As String
            Get
                Return ResourceManager.GetString("msgInternalError", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgInvalidViewForElement() As String
            Get
                Return ResourceManager.GetString("msgInvalidViewForElement", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgInvalidViewForSlide() As String
            Get
                Return ResourceManager.GetString("msgInvalidViewForSlide", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgLicenseDays() As String
            Get
                Return ResourceManager.GetString("msgLicenseDays", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgLicenseDaysShort() As String
            Get
                Return ResourceManager.GetString("msgLicenseDaysShort", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgLicenseEnded() As String
            Get
                Return ResourceManager.GetString("msgLicenseEnded", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgNoLicense() As String
            Get
                Return ResourceManager.GetString("msgNoLicense", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgNoLicenseForCustomer() As String
            Get
                Return ResourceManager.GetString("msgNoLicenseForCustomer", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgNoPresentationError() As String
            Get
                Return ResourceManager.GetString("msgNoPresentationError", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgNoShapeSelectedError() As String
            Get
                Return ResourceManager.GetString("msgNoShapeSelectedError", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgNoSlideSelectedError() As String
            Get
                Return ResourceManager.GetString("msgNoSlideSelectedError", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgNoSlidesFound() As String
            Get
                Return ResourceManager.GetString("msgNoSlidesFound", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgNoUpdates() As String
            Get
                Return ResourceManager.GetString("msgNoUpdates", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgOutlineChanged() As String
            Get
                Return ResourceManager.GetString("msgOutlineChanged", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgRemoveAllAnimations() As String
            Get
                Return ResourceManager.GetString("msgRemoveAllAnimations", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgRemoveAllNotes() As String
            Get
                Return ResourceManager.GetString("msgRemoveAllNotes", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgResetLayouts() As String
            Get
                Return ResourceManager.GetString("msgResetLayouts", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgRestart() As String
            Get
                Return ResourceManager.GetString("msgRestart", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgSlidesFound() As String
            Get
                Return ResourceManager.GetString("msgSlidesFound", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgStart() As String
            Get
                Return ResourceManager.GetString("msgStart", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgTimeFormatting() As String
            Get
                Return ResourceManager.GetString("msgTimeFormatting", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgValidLicense() As String
            Get
                Return ResourceManager.GetString("msgValidLicense", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property msgXmlSlideDefinitionsNotFound() As String
            Get
                Return ResourceManager.GetString("msgXmlSlideDefinitionsNotFound", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property myFormsMenuLabel() As String
            Get
                Return ResourceManager.GetString("myFormsMenuLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property myFormsMenuScreenTip() As String
            Get
                Return ResourceManager.GetString("myFormsMenuScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property myFormsMenuSuperTip() As String
            Get
                Return ResourceManager.GetString("myFormsMenuSuperTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property myObjectsEmptyCategoryCaption() As String
            Get
                Return ResourceManager.GetString("myObjectsEmptyCategoryCaption", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property myObjectsFolder() As String
            Get
                Return ResourceManager.GetString("myObjectsFolder", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property myObjectsPresentationName() As String
            Get
                Return ResourceManager.GetString("myObjectsPresentationName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property myObjectsXMLDoc() As String
            Get
                Return ResourceManager.GetString("myObjectsXMLDoc", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property myAlsaLinFolder() As String
            Get
                Return ResourceManager.GetString("myAlsaLinFolder", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property mySlidesCategoryCaption() As String
            Get
                Return ResourceManager.GetString("mySlidesCategoryCaption", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property mySlidesCategoryDescription() As String
            Get
                Return ResourceManager.GetString("mySlidesCategoryDescription", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property mySlidesFolder() As String
            Get
                Return ResourceManager.GetString("mySlidesFolder", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property mySlidesPresentationName() As String
            Get
                Return ResourceManager.GetString("mySlidesPresentationName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property mySlidesSamplePicture() As String
            Get
                Return ResourceManager.GetString("mySlidesSamplePicture", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property mySlidesXMLDoc() As String
            Get
                Return ResourceManager.GetString("mySlidesXMLDoc", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property newPresLabel() As String
            Get
                Return ResourceManager.GetString("newPresLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property newPresScreentip() As String
            Get
                Return ResourceManager.GetString("newPresScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property newPresSupertip() As String
            Get
                Return ResourceManager.GetString("newPresSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property objectsLibraryPath() As String
            Get
                Return ResourceManager.GetString("objectsLibraryPath", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property objectsXmlDoc() As String
            Get
                Return ResourceManager.GetString("objectsXmlDoc", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property oldMySlidesCategoryCaption() As String
            Get
                Return ResourceManager.GetString("oldMySlidesCategoryCaption", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property optionsLabel() As String
            Get
                Return ResourceManager.GetString("optionsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property outlineChapterTitle() As String
            Get
                Return ResourceManager.GetString("outlineChapterTitle", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property outlineSampleFile() As String
            Get
                Return ResourceManager.GetString("outlineSampleFile", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property outlineSubChapterTitle() As String
            Get
                Return ResourceManager.GetString("outlineSubChapterTitle", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Pfeilwinkel_definieren() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pfeilwinkel_definieren", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property presentationGroupLabel() As String
            Get
                Return ResourceManager.GetString("presentationGroupLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property presentationLanguageLabel() As String
            Get
                Return ResourceManager.GetString("presentationLanguageLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property presentationLanguageScreenTip() As String
            Get
                Return ResourceManager.GetString("presentationLanguageScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property processArrowsLabel() As String
            Get
                Return ResourceManager.GetString("processArrowsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property productID() As String
            Get
                Return ResourceManager.GetString("productID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Prozesspfeile_einfuegen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Prozesspfeile_einfuegen", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property QS_Design_anwenden_large() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QS_Design_anwenden_large", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property qs2007GroupLabel() As String
            Get
                Return ResourceManager.GetString("qs2007GroupLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property quarterCaptionBorderLabel() As String
            Get
                Return ResourceManager.GetString("quarterCaptionBorderLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property quarterCaptionNoBorderLabel() As String
            Get
                Return ResourceManager.GetString("quarterCaptionNoBorderLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property quarterNoCaptionBorderLabel() As String
            Get
                Return ResourceManager.GetString("quarterNoCaptionBorderLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property quarterNoCaptionNoBorderLabel() As String
            Get
                Return ResourceManager.GetString("quarterNoCaptionNoBorderLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property quarterPageLabel() As String
            Get
                Return ResourceManager.GetString("quarterPageLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property quarterPageMenuScreentip() As String
            Get
                Return ResourceManager.GetString("quarterPageMenuScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property quarterPageMenuSupertip() As String
            Get
                Return ResourceManager.GetString("quarterPageMenuSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property rechts() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rechts", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property referenceLabel() As String
            Get
                Return ResourceManager.GetString("referenceLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property resetLayoutsLabel() As String
            Get
                Return ResourceManager.GetString("resetLayoutsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property resetLayoutsScreenTip() As String
            Get
                Return ResourceManager.GetString("resetLayoutsScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property resetLayoutsSuperTip() As String
            Get
                Return ResourceManager.GetString("resetLayoutsSuperTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property rightLabel() As String
            Get
                Return ResourceManager.GetString("rightLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property runter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("runter", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sampleLabel() As String
            Get
                Return ResourceManager.GetString("sampleLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property saveMyObjectLabel() As String
            Get
                Return ResourceManager.GetString("saveMyObjectLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property secondArrows() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("secondArrows", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property selectionLanguageScreenTip() As String
            Get
                Return ResourceManager.GetString("selectionLanguageScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ShapeFinder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ShapeFinder", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property shapeFinderScreentip() As String
            Get
                Return ResourceManager.GetString("shapeFinderScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property shapeFinderSupertip() As String
            Get
                Return ResourceManager.GetString("shapeFinderSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property showHideQSGuideLinesLabel() As String
            Get
                Return ResourceManager.GetString("showHideQSGuideLinesLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property showHideQSGuideLinesScreentip() As String
            Get
                Return ResourceManager.GetString("showHideQSGuideLinesScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property sldieFile3() As String
            Get
                Return ResourceManager.GetString("sldieFile3", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideBrowserLabel() As String
            Get
                Return ResourceManager.GetString("slideBrowserLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideBrowserScreentip() As String
            Get
                Return ResourceManager.GetString("slideBrowserScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideBrowserSupertip() As String
            Get
                Return ResourceManager.GetString("slideBrowserSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile1() As String
            Get
                Return ResourceManager.GetString("slideFile1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile10() As String
            Get
                Return ResourceManager.GetString("slideFile10", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile11() As String
            Get
                Return ResourceManager.GetString("slideFile11", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile12() As String
            Get
                Return ResourceManager.GetString("slideFile12", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile13() As String
            Get
                Return ResourceManager.GetString("slideFile13", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile14() As String
            Get
                Return ResourceManager.GetString("slideFile14", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile15() As String
            Get
                Return ResourceManager.GetString("slideFile15", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile16() As String
            Get
                Return ResourceManager.GetString("slideFile16", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile2() As String
            Get
                Return ResourceManager.GetString("slideFile2", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile3() As String
            Get
                Return ResourceManager.GetString("slideFile3", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile4() As String
            Get
                Return ResourceManager.GetString("slideFile4", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile5() As String
            Get
                Return ResourceManager.GetString("slideFile5", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile6() As String
            Get
                Return ResourceManager.GetString("slideFile6", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile7() As String
            Get
                Return ResourceManager.GetString("slideFile7", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile8() As String
            Get
                Return ResourceManager.GetString("slideFile8", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideFile9() As String
            Get
                Return ResourceManager.GetString("slideFile9", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideLanguageLabel() As String
            Get
                Return ResourceManager.GetString("slideLanguageLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideLanguageScreenTip() As String
            Get
                Return ResourceManager.GetString("slideLanguageScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slideLibraryPath() As String
            Get
                Return ResourceManager.GetString("slideLibraryPath", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property slidesXmlDoc() As String
            Get
                Return ResourceManager.GetString("slidesXmlDoc", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SplashScreen_QS_Pro_72dpi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SplashScreen_QS_Pro_72dpi", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property subChapterLabel() As String
            Get
                Return ResourceManager.GetString("subChapterLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property subtitleLabel() As String
            Get
                Return ResourceManager.GetString("subtitleLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property subTitleScreentip() As String
            Get
                Return ResourceManager.GetString("subTitleScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property subTitleSuperip() As String
            Get
                Return ResourceManager.GetString("subTitleSuperip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property subTitleSupertip() As String
            Get
                Return ResourceManager.GetString("subTitleSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property symbolLabel() As String
            Get
                Return ResourceManager.GetString("symbolLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property symbolScreenTip() As String
            Get
                Return ResourceManager.GetString("symbolScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property symbolsLabel() As String
            Get
                Return ResourceManager.GetString("symbolsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property symbolsSupertip() As String
            Get
                Return ResourceManager.GetString("symbolsSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property takeAwayBoxLabel() As String
            Get
                Return ResourceManager.GetString("takeAwayBoxLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property taskPaneArrowsLabel() As String
            Get
                Return ResourceManager.GetString("taskPaneArrowsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property taskPaneChartsLabel() As String
            Get
                Return ResourceManager.GetString("taskPaneChartsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property taskPaneDuplicateShapesLabel() As String
            Get
                Return ResourceManager.GetString("taskPaneDuplicateShapesLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property taskPaneSymbolsLabel() As String
            Get
                Return ResourceManager.GetString("taskPaneSymbolsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property templateFullName() As String
            Get
                Return ResourceManager.GetString("templateFullName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property textboxesLabel() As String
            Get
                Return ResourceManager.GetString("textboxesLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property textBoxesLibraryPath() As String
            Get
                Return ResourceManager.GetString("textBoxesLibraryPath", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property textBoxesMenuLabel() As String
            Get
                Return ResourceManager.GetString("textBoxesMenuLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property textBoxesMenuScreenTip() As String
            Get
                Return ResourceManager.GetString("textBoxesMenuScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property textBoxesMenuSuperTip() As String
            Get
                Return ResourceManager.GetString("textBoxesMenuSuperTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property textboxesScreenTip() As String
            Get
                Return ResourceManager.GetString("textboxesScreenTip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property textBoxesXmlDoc() As String
            Get
                Return ResourceManager.GetString("textBoxesXmlDoc", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Textformatierung_anwenden() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Textformatierung_anwenden", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property textFormatterScreentip() As String
            Get
                Return ResourceManager.GetString("textFormatterScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property textFormatterSupertip() As String
            Get
                Return ResourceManager.GetString("textFormatterSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property thirdArrows() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("thirdArrows", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property titleLabel() As String
            Get
                Return ResourceManager.GetString("titleLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property titleScreentip() As String
            Get
                Return ResourceManager.GetString("titleScreentip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property titleSlideName() As String
            Get
                Return ResourceManager.GetString("titleSlideName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property titleSupertip() As String
            Get
                Return ResourceManager.GetString("titleSupertip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property topLeftLabel() As String
            Get
                Return ResourceManager.GetString("topLeftLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property topRightLabel() As String
            Get
                Return ResourceManager.GetString("topRightLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property trialVersionName() As String
            Get
                Return ResourceManager.GetString("trialVersionName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property tutorialsLabel() As String
            Get
                Return ResourceManager.GetString("tutorialsLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property uk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("uk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ukLabel() As String
            Get
                Return ResourceManager.GetString("ukLabel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property us() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("us", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property usLabel() As String
            Get
                Return ResourceManager.GetString("usLabel", resourceCulture)
            End Get
        End Property
    End Module
End Namespace

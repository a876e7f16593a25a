' Serializes the agenda dialog's state into a PowerPoint custom XML part, and looks up slide
' shapes by tag. writeAgendaCustomXml reads the checkboxes, radio buttons and text boxes for the
' settings. It copies the slide and item structure from the xmlDummy document. It adds the result
' as a new custom XML part and then deletes the earlier part with the same namespace. Errors
' anywhere on that path are logged and swallowed, so callers never see an exception.
' getShapeByNameTag is a standalone lookup over one slide's shapes.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Tools
Imports Microsoft.Office.Core

Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a qs:agenda root with three children in this order: qs:settings, a qs:agenda title
    ''' element and qs:slides. Every element uses My.Settings.agendaNamespaceUrn with the qs prefix.
    ''' </summary>
    Private Sub writeAgendaCustomXml()
        Try
            Dim pres As PowerPoint.Presentation = Globals.ThisAddIn.Application.ActivePresentation
            'find old edit options
            Dim oldAgendaPart As CustomXMLPart = Nothing
            ' Only the first part with the agenda namespace is remembered and later deleted; any
            ' further parts with that namespace stay in the presentation.
            For Each custXML As CustomXMLPart In pres.CustomXMLParts
                If custXML.NamespaceURI = My.Settings.agendaNamespaceUrn Then
                    oldAgendaPart = custXML
                    Exit For
                End If
            Next
            Dim agendaXMLUpdate As System.Xml.XmlDocument
            agendaXMLUpdate = New System.Xml.XmlDocument()
            Dim childAttribute As System.Xml.XmlAttribute = Nothing
            Dim itemNode As System.Xml.XmlElement = Nothing
            Dim parentNode As System.Xml.XmlNode = Nothing
            Dim timeFormatNode As System.Xml.XmlElement = Nothing
            Dim timeVisibleNode As System.Xml.XmlElement = Nothing
            Dim substring As System.Xml.XmlText = Nothing
            Dim agendaSettingsNode As System.Xml.XmlElement = Nothing
            Dim personVisibleNode As System.Xml.XmlElement = Nothing
            Dim locationVisibleNode As System.Xml.XmlElement = Nothing
            Dim topicsVisibleNode As System.Xml.XmlElement = Nothing
            Dim startTimeNode As System.Xml.XmlElement = Nothing
            Dim endTimeNode As System.Xml.XmlElement = Nothing
            Dim durationNode As System.Xml.XmlElement = Nothing
            Dim agendaNode As System.Xml.XmlElement = Nothing
            Dim slidesNode As System.Xml.XmlElement = Nothing
            Dim pSlide As System.Xml.XmlElement = Nothing
            Dim pItems As System.Xml.XmlElement = Nothing
            Dim itemValue As System.Xml.XmlElement = Nothing
            Dim nsmgr As New System.Xml.XmlNamespaceManager(agendaXMLUpdate.NameTable)

            '-----------------------------
            'create xml workload
            '-----------------------------
            'add the namespace
            nsmgr.AddNamespace("qs", My.Settings.agendaNamespaceUrn)
            ' create qs root
            parentNode = agendaXMLUpdate.CreateElement("qs:agenda", My.Settings.agendaNamespaceUrn)
            agendaXMLUpdate.AppendChild(parentNode)

            ' create qs settings
            agendaSettingsNode = agendaXMLUpdate.CreateElement("qs:settings", My.Settings.agendaNamespaceUrn)
            parentNode.AppendChild(agendaSettingsNode)

            ' <qs:timeVisible>
            timeVisibleNode = agendaXMLUpdate.CreateElement("qs:timeVisible", My.Settings.agendaNamespaceUrn)
            agendaSettingsNode.AppendChild(timeVisibleNode)
            ' Checked is a Boolean, so VB's implicit conversion stores the text True or False; the
            ' same holds for the other visibility flags below.
            substring = agendaXMLUpdate.CreateTextNode(chkTime.Checked)
            timeVisibleNode.AppendChild(substring)

            'qs:timeFormat 
            timeFormatNode = agendaXMLUpdate.CreateElement("qs:timeFormat", My.Settings.agendaNamespaceUrn)
            agendaSettingsNode.AppendChild(timeFormatNode)
            ' Each checked radio button appends its own text (24h, 12h or duration), so if none is
            ' checked qs:timeFormat is left empty.
            If rdo24h.Checked = True Then
                substring = agendaXMLUpdate.CreateTextNode("24h")
                timeFormatNode.AppendChild(substring)
            End If

            If rdo12h.Checked = True Then
                substring = agendaXMLUpdate.CreateTextNode("12h")
                timeFormatNode.AppendChild(substring)
            End If

            If rdoDuration.Checked = True Then
                substring = agendaXMLUpdate.CreateTextNode("duration")
                timeFormatNode.AppendChild(substring)
            End If

            'qs:personVisible
            personVisibleNode = agendaXMLUpdate.CreateElement("qs:personVisible", My.Settings.agendaNamespaceUrn)
            agendaSettingsNode.AppendChild(personVisibleNode)
            substring = agendaXMLUpdate.CreateTextNode(chkResponsible.Checked)
            personVisibleNode.AppendChild(substring)

            'qs:locationVisible
            locationVisibleNode = agendaXMLUpdate.CreateElement("qs:locationVisible", My.Settings.agendaNamespaceUrn)
            agendaSettingsNode.AppendChild(locationVisibleNode)
            substring = agendaXMLUpdate.CreateTextNode(chkLocation.Checked)
            locationVisibleNode.AppendChild(substring)

            'qs:topicsVisible
            topicsVisibleNode = agendaXMLUpdate.CreateElement("qs:topicsVisible", My.Settings.agendaNamespaceUrn)
            agendaSettingsNode.AppendChild(topicsVisibleNode)
            substring = agendaXMLUpdate.CreateTextNode(chkTopicsAgenda.Checked)
            topicsVisibleNode.AppendChild(substring)

            'qs:startTime
            startTimeNode = agendaXMLUpdate.CreateElement("qs:startTime", My.Settings.agendaNamespaceUrn)
            agendaSettingsNode.AppendChild(startTimeNode)
            ' Start, end and duration are stored exactly as typed, with no parsing or validation.
            substring = agendaXMLUpdate.CreateTextNode(txtStart.Text)
            startTimeNode.AppendChild(substring)

            'qs:endTime
            endTimeNode = agendaXMLUpdate.CreateElement("qs:endTime", My.Settings.agendaNamespaceUrn)
            agendaSettingsNode.AppendChild(endTimeNode)
            substring = agendaXMLUpdate.CreateTextNode(txtEnd.Text)
            endTimeNode.AppendChild(substring)
            'qs:duration
            durationNode = agendaXMLUpdate.CreateElement("qs:duration", My.Settings.agendaNamespaceUrn)
            agendaSettingsNode.AppendChild(durationNode)
            substring = agendaXMLUpdate.CreateTextNode(txtDuration.Text)
            durationNode.AppendChild(substring)
            ' qs:agenda title
            agendaNode = agendaXMLUpdate.CreateElement("qs:agenda", My.Settings.agendaNamespaceUrn)
            parentNode.AppendChild(agendaNode)
            substring = agendaXMLUpdate.CreateTextNode(txtTitleAgenda.Text)
            agendaNode.AppendChild(substring)

            ' create qs slides
            slidesNode = agendaXMLUpdate.CreateElement("qs:slides", My.Settings.agendaNamespaceUrn)
            parentNode.AppendChild(slidesNode)


            ' The path is relative to the document node: any root element, then qs:slides, then
            ' each qs:slide. nsmgr maps qs to the agenda namespace, so the source nodes must carry
            ' that same URI to match.
            Dim slidesList As System.Xml.XmlNodeList = xmlDummy.SelectNodes("*/qs:slides/qs:slide", nsmgr)
            For Each slide As System.Xml.XmlNode In slidesList
                pSlide = agendaXMLUpdate.CreateElement("qs:slide", My.Settings.agendaNamespaceUrn)
                slidesNode.AppendChild(pSlide)

                ' qs:slide Attribute Id
                childAttribute = agendaXMLUpdate.CreateAttribute("slideId")
                pSlide.Attributes.Append(childAttribute)
                ' The first attribute is taken whatever its name and passed through CInt. A
                ' non-numeric value therefore throws, and the outer handler ends the method before
                ' anything is written to the presentation.
                childAttribute.Value = CInt(slide.Attributes(0).InnerText)
                ' qs:items
                ' only present in case qs:slide contains child Nodes "qs:item
                If slide.ChildNodes.Count > 0 Then
                    ' Items are read only from the slide's first child, which is expected to be
                    ' its qs:items wrapper; that child's children become the qs:item entries.
                    Dim pItemList As System.Xml.XmlNodeList = slide.FirstChild.ChildNodes
                    pItems = agendaXMLUpdate.CreateElement("qs:items", My.Settings.agendaNamespaceUrn)
                    pSlide.AppendChild(pItems)

                    ' qs:item
                    For Each pItem As System.Xml.XmlNode In pItemList
                        itemNode = agendaXMLUpdate.CreateElement("qs:item", My.Settings.agendaNamespaceUrn)
                        pItems.AppendChild(itemNode)
                        Dim itemSubList As System.Xml.XmlNodeList = pItem.ChildNodes
                        For Each itemChild As System.Xml.XmlNode In itemSubList
                            ' Each item child is rebuilt as a text-only element with the source's
                            ' qualified name in the agenda namespace. For example,
                            ' <qs:title>Intro</qs:title> is copied as it is, and any nested markup
                            ' collapses to its InnerText.
                            itemValue = agendaXMLUpdate.CreateElement(itemChild.Name, My.Settings.agendaNamespaceUrn)
                            itemNode.AppendChild(itemValue)
                            substring = agendaXMLUpdate.CreateTextNode(itemChild.InnerText)
                            itemValue.AppendChild(substring)
                        Next
                    Next
                End If
            Next
            ' The new part is added before the old one is deleted, so a failed Add leaves the
            ' previous agenda data in place rather than none.
            pres.CustomXMLParts.Add(agendaXMLUpdate.OuterXml)
            'remove old edit options
            If oldAgendaPart IsNot Nothing Then
                oldAgendaPart.Delete()
            End If
        Catch ex As Exception
            ' Failures while logging are swallowed too, so this method never throws.
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch newEx As Exception
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first shape on sld, in Shapes order, whose name tag equals value, or Nothing
    ''' when no shape matches.
    ''' </summary>
    Private Function getShapeByNameTag(ByVal sld As PowerPoint.Slide, ByVal value As String) As PowerPoint.Shape
        Dim resultShape As PowerPoint.Shape = Nothing
        For Each shap As PowerPoint.Shape In sld.Shapes
            If shap.Tags.Item("name") = value Then
                resultShape = shap
                Exit For
            End If
        Next
        Return resultShape
    End Function

End Class

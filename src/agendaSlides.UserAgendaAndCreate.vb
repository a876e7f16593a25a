' Restores a saved agenda from the active presentation's custom XML into the form's options and
' tree view, and removes old agenda slides before new ones are created. loadUserAgenda reads the
' settings and items from the part named by fileName, then adds a slide value from the agenda
' slide position part to each top-level node's tag. btnCreateAgenda_Click runs searchAgenda, then
' createAgendaSlides, and closes the form either way. Errors are logged, and any failure of the
' logger itself is ignored.
Imports System.Xml

Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form

    Private Sub loadUserAgenda(ByVal fileName As String)

        Dim i As Integer = 0
        Dim tmpArray() As String
        Dim starttime As Int32
        Dim endtime As Int32
        Dim xmlDoc As XmlDocument = New XmlDocument()
        Dim xmlNSmgr As New XmlNamespaceManager(xmlDoc.NameTable)

        Try
            Dim thisPPT As Microsoft.Office.Interop.PowerPoint.Presentation = Globals.ThisAddIn.Application.ActivePresentation
            TreeView2.Nodes.Clear()

            Dim xmlPart As Microsoft.Office.Core.CustomXMLPart = thisPPT.CustomXMLParts(fileName)
            ' The "qs" prefix must be registered before the XPath queries below can resolve, and
            ' fileName is used both to pick the part and as its namespace URI.
            xmlPart.NamespaceManager.AddNamespace("qs", fileName)

            ' The node text is converted implicitly to Boolean, so anything other than a Boolean
            ' string throws and jumps to the Catch.
            chkTime.Checked = xmlPart.SelectSingleNode("*/qs:settings/qs:timeVisible").Text

            ' Only a matching timeFormat value sets a radio button, so an unknown value leaves the
            ' radios as they were.
            If xmlPart.SelectSingleNode("*/qs:settings/qs:timeFormat").Text = "24h" Then rdo24h.Checked = True
            If xmlPart.SelectSingleNode("*/qs:settings/qs:timeFormat").Text = "12h" Then rdo12h.Checked = True
            If xmlPart.SelectSingleNode("*/qs:settings/qs:timeFormat").Text = "duration" Then rdoDuration.Checked = True

            chkResponsible.Checked = xmlPart.SelectSingleNode("*/qs:settings/qs:personVisible").Text
            chkLocation.Checked = xmlPart.SelectSingleNode("*/qs:settings/qs:locationVisible").Text
            chkTopicsAgenda.Checked = xmlPart.SelectSingleNode("*/qs:settings/qs:topicsVisible").Text

            txtStart.Text = xmlPart.SelectSingleNode("*/qs:settings/qs:startTime").Text
            txtEnd.Text = xmlPart.SelectSingleNode("*/qs:settings/qs:endTime").Text
            txtDuration.Text = xmlPart.SelectSingleNode("*/qs:settings/qs:duration").Text

            ' "H:MM" becomes minutes since midnight: "09:30" gives 9*60+30 = 570. Text without a
            ' colon makes tmpArray(1) throw.
            tmpArray = Split(txtStart.Text, ":")
            starttime = CType(tmpArray(0), Integer) * 60 + CType(tmpArray(1), Integer)
            nudStart.Value = starttime
            ' The duration uses the same format, so "01:15" gives 75 minutes, stored in endtime.
            tmpArray = Split(txtDuration.Text, ":")
            endtime = CType(tmpArray(0), Integer) * 60 + CType(tmpArray(1), Integer)
            nudDuration.Value = endtime
            txtTitleAgenda.Text = xmlPart.SelectSingleNode("*/qs:agenda").Text

            ' Items from every slide are flattened into a single list of top-level tree nodes.
            Dim allAgendaNodes As Microsoft.Office.Core.CustomXMLNodes = xmlPart.SelectNodes("*/qs:slides/qs:slide/qs:items/qs:item")

            'List all  agenda nodes
            For Each singleNode As Microsoft.Office.Core.CustomXMLNode In allAgendaNodes

                ' Add nodes
                Dim parentNode As System.Windows.Forms.TreeNode = TreeView2.Nodes.Add(singleNode.SelectSingleNode("qs:startTime").Text &
                                                                       " - " & singleNode.SelectSingleNode("qs:endTime").Text.PadRight(10, " ") &
                                                                       "<" & singleNode.SelectSingleNode("qs:thema").Text &
                                                                       "><" & singleNode.SelectSingleNode("qs:person").Text.PadLeft(33, " ") &
                                                                       ">" & singleNode.SelectSingleNode("qs:location").Text.PadLeft(20, " "))

            Next

            TreeView2.ExpandAll()

            ' For each top-level node, writeAgendaNodeTag runs before writeAgendaNodeText, which
            ' receives the three visibility options.
            For Each firstLevelNode As TreeNode In TreeView2.Nodes
                writeAgendaNodeTag(firstLevelNode)
                writeAgendaNodeText(firstLevelNode, chkTime.Checked, chkResponsible.Checked, chkLocation.Checked)
            Next

            'get agenda slide position nodes and append the slide index to each node tag
            xmlPart = thisPPT.CustomXMLParts(My.Settings.agendaSlidePositionNamespaceUrn)
            xmlPart.NamespaceManager.AddNamespace("qs", My.Settings.agendaSlidePositionNamespaceUrn)

            Dim allAgendaSlides As Microsoft.Office.Core.CustomXMLNodes = xmlPart.SelectNodes("*/qs:agendaSlide")

            If chkTopicsAgenda.Checked Then
                Dim loopSlideIndex As Integer = 1
                For Each firstLevelNode As TreeNode In TreeView2.Nodes
                    ' Office collections are 1-based, so the counter starts at 1 and the nth tree
                    ' node gets the first attribute of the nth agendaSlide. For example, a tag "X"
                    ' becomes "X&&&" followed by that value. Fewer agendaSlide nodes than tree
                    ' nodes makes the index throw.
                    firstLevelNode.Tag = CStr(firstLevelNode.Tag) & "&&&" & allAgendaSlides(loopSlideIndex).Attributes(1).Text
                    loopSlideIndex += 1
                Next
            Else
                Dim loopSlideIndex As Integer = 1
                For Each firstLevelNode As TreeNode In TreeView2.Nodes
                    ' With topics hidden, every node's tag gets the value 0 after the "&&&"
                    ' separator.
                    firstLevelNode.Tag = CStr(firstLevelNode.Tag) & "&&&" & 0
                Next
            End If

            TreeView2.Focus()
        Catch ex As Exception
            Try

                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch exlog As Exception

            End Try
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' The old agenda is removed before new slides are created, and Finally closes the form even
    ''' when an error occurs.
    ''' </summary>
    Private Sub btnCreateAgenda_Click(sender As Object, e As EventArgs) Handles btnCreateAgenda.Click

        Try

            searchAgenda()
            createAgendaSlides()

        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch exlog As Exception

            End Try
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Close()
        End Try

    End Sub

    Private Sub searchAgenda()

        Dim thisPPT As Microsoft.Office.Interop.PowerPoint.Presentation = Globals.ThisAddIn.Application.ActivePresentation

        For Each customPart As Microsoft.Office.Core.CustomXMLPart In thisPPT.CustomXMLParts

            ' Only parts whose namespace equals the agenda URN are processed.
            If customPart.NamespaceURI = My.Settings.agendaNamespaceUrn Then

                customPart = thisPPT.CustomXMLParts(My.Settings.agendaNamespaceUrn)
                customPart.NamespaceManager.AddNamespace("qs", My.Settings.agendaNamespaceUrn)

                Dim allAgendaSlides As Microsoft.Office.Core.CustomXMLNodes = customPart.SelectNodes("*/qs:slides/qs:slide")

                For Each singleSlide As Microsoft.Office.Core.CustomXMLNode In allAgendaSlides
                    ' The first attribute of each slide node is parsed as an integer and passed to
                    ' deleteAgendaSlide. Non-numeric text throws out to the caller's Catch.
                    deleteAgendaSlide(CInt(singleSlide.Attributes(1).Text))
                Next

                ' The part is deleted after its slides, so a later search no longer finds this
                ' agenda.
                customPart.Delete()

            End If
        Next
    End Sub

End Class

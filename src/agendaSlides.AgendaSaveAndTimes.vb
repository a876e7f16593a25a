' Saves the agenda shown in TreeView2 to a .schedule XML file, and keeps the item times consistent
' when the start time or an item's duration changes. Each top-level tree node is one agenda item.
' Its Tag holds the fields joined by "&&&": start, end, topic (saved as thema), person, location
' and, for items inserted after the first, a sixth value. Saving flows from the button handler
' through a file dialog into saveAgenda. The time handlers rewrite start and end in the Tags in
' node order, so each item begins where the one before it ended, and then call writeAgendaNodeText
' to refresh the label. tempStart, tempEnd and tempTimeEnd are form fields shared across these
' handlers, so their values outlive a single call.
Imports System.Reflection
Imports System.Xml
Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Asks for a target file, starting in the last folder used for an agenda or in My Documents
    ''' when none is stored yet. Any error is shown in a message box and written to the add-in's
    ''' log. A failure while logging is ignored so it cannot raise a second error.
    ''' </summary>
    Private Sub btnSaveAgenda_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveAgenda.Click
        Try
            Dim defaultFileSL As String = My.Settings.agendaDirectory
            If defaultFileSL = "" Then
                defaultFileSL = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            End If
            SaveFileDialog1.Filter = "Agenda (*.schedule)|*.schedule"
            SaveFileDialog1.InitialDirectory = defaultFileSL
            ' Clearing the name first means a cancelled dialog leaves FileName empty, so the check
            ' below saves nothing and remembers no folder.
            SaveFileDialog1.FileName = ""
            SaveFileDialog1.ShowDialog()
            If SaveFileDialog1.FileName > "" Then
                ' The folder of the chosen file is stored, and it becomes the dialog's initial
                ' directory next time.
                My.Settings.agendaDirectory = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
                My.Settings.Save()
                saveAgenda(SaveFileDialog1.FileName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.ProductName)
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch exc As Exception
            End Try
        Finally
            ' Focus returns to the agenda tree whether the save succeeded, was cancelled or
            ' failed.
            TreeView2.Focus()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the whole document in memory and writes it only at the end, so an exception while
    ''' reading the items leaves any existing file at fileName untouched. Every element gets the
    ''' prefix qs in the namespace from the agendaNamespaceUrn setting. The root agenda element
    ''' holds settings, title and items in that order.
    ''' </summary>
    Private Sub saveAgenda(ByVal fileName As String)
        Try
            Dim selectionBullet As String
            Dim xmlDoc As New Xml.XmlDocument
            Dim xmln As XmlNode
            xmlDoc.AppendChild(xmlDoc.CreateProcessingInstruction("xml", "version='1.0'"))
            selectionBullet = My.Settings.agendaNamespaceUrn
            ' The root must be appended before DocumentElement is used below, since
            ' DocumentElement is Nothing until the document has an element.
            xmlDoc.AppendChild(xmlDoc.CreateNode(XmlNodeType.Element, "qs", "agenda", selectionBullet))
            Dim xmlnroot As XmlNode = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "settings", selectionBullet)
            xmlDoc.DocumentElement.AppendChild(xmlnroot)
            'Agenda Settings
            Dim xmlnSettings As XmlNode = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "timeVisible", selectionBullet)
            ' Check states are stored as the string forms of Boolean, True or False.
            xmlnSettings.InnerText = chkTime.Checked
            xmlnroot.AppendChild(xmlnSettings)
            xmlnSettings = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "timeFormat", selectionBullet)
            ' One timeFormat element is filled from whichever time-mode radio button is checked.
            ' If none of the three is checked, no timeFormat element is written.
            If rdo24h.Checked Then
                xmlnSettings.InnerText = "24h"
                xmlnroot.AppendChild(xmlnSettings)
            End If
            If rdo12h.Checked Then
                xmlnSettings.InnerText = "12h"
                xmlnroot.AppendChild(xmlnSettings)
            End If
            If rdoDuration.Checked Then
                xmlnSettings.InnerText = "duration"
                xmlnroot.AppendChild(xmlnSettings)
            End If

            xmlnSettings = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "personVisible", selectionBullet)
            xmlnSettings.InnerText = chkResponsible.Checked
            xmlnroot.AppendChild(xmlnSettings)
            xmlnSettings = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "locationVisible", selectionBullet)
            xmlnSettings.InnerText = chkLocation.Checked
            xmlnroot.AppendChild(xmlnSettings)
            xmlnSettings = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "topicsVisible", selectionBullet)
            xmlnSettings.InnerText = chkTopicsAgenda.Checked
            xmlnroot.AppendChild(xmlnSettings)
            ' Start, end and duration are stored exactly as the text boxes show them, with no
            ' check of their format.
            xmlnSettings = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "startTime", selectionBullet)
            xmlnSettings.InnerText = txtStart.Text
            xmlnroot.AppendChild(xmlnSettings)
            xmlnSettings = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "endTime", selectionBullet)
            xmlnSettings.InnerText = txtEnd.Text
            xmlnroot.AppendChild(xmlnSettings)
            xmlnSettings = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "duration", selectionBullet)
            xmlnSettings.InnerText = txtDuration.Text
            xmlnroot.AppendChild(xmlnSettings)

            'Agenda Title
            xmln = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "title", selectionBullet)
            xmln.InnerText = txtTitleAgenda.Text
            xmlDoc.DocumentElement.AppendChild(xmln)
            'Items
            Dim xmlnItems As XmlNode = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "items", selectionBullet)
            xmlDoc.DocumentElement.AppendChild(xmlnItems)
            ' Only top-level nodes are saved; child nodes are not walked. Each Tag must split into
            ' at least five parts, or indexing tagarr throws and the catch below reports it with
            ' no file written. A sixth Tag value, when present, is not saved. Example:
            ' "09:00&&&09:30&&&Topic&&&Host&&&Room" gives the item elements startTime 09:00,
            ' endTime 09:30, thema Topic, person Host and location Room.
            For Each checkNoder As TreeNode In TreeView2.Nodes
                'item
                Dim xmlnItem As XmlNode = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "item", selectionBullet)
                xmlnItems.AppendChild(xmlnItem)
                Dim tagarr() As String = Split(checkNoder.Tag, "&&&")
                xmln = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "startTime", selectionBullet)
                xmln.InnerText = tagarr(0)
                xmlnItem.AppendChild(xmln)
                xmln = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "endTime", selectionBullet)
                xmln.InnerText = tagarr(1)
                xmlnItem.AppendChild(xmln)
                xmln = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "thema", selectionBullet)
                xmln.InnerText = tagarr(2)
                xmlnItem.AppendChild(xmln)
                xmln = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "person", selectionBullet)
                xmln.InnerText = tagarr(3)
                xmlnItem.AppendChild(xmln)
                xmln = xmlDoc.CreateNode(XmlNodeType.Element, "qs", "location", selectionBullet)
                xmln.InnerText = tagarr(4)
                xmlnItem.AppendChild(xmln)
            Next
            xmlDoc.Save(fileName)
            TreeView2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.ProductName)
            Try
                ' Save errors are shown to the user and logged.
                Globals.ThisAddIn.newLogWriter.writeEntry(MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch exc As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' With an empty tree, creates a first item from 09:00 to 09:30 with the resource placeholder
    ''' texts, and any error there is silently ignored. Otherwise a new item is inserted directly
    ''' after the selected top-level node.
    ''' </summary>
    Private Sub btnNewNodeAgenda_Click(sender As System.Object, e As System.EventArgs) Handles btnNewNodeAgenda.Click
        Dim asciiChar As Integer = 65
        Dim tempArr() As String
        Dim xmlDoc As New Xml.XmlDocument
        If TreeView2.Nodes.Count = 0 Then
            Try
                TreeView2.Nodes.Add("09:00 - 09:00<" + My.Resources.agendaSubjectTitle + "><" + My.Resources.agendaPersonTitle + ">" + My.Resources.agendaLocationTitle)
                ' This first Tag has five fields, while items inserted later get a sixth field of
                ' 0. The time handlers rebuild Tags of either length.
                TreeView2.Nodes(0).Tag = "09:00&&&09:30&&&" + My.Resources.agendaSubjectTitle + "&&&" + My.Resources.agendaPersonTitle + "&&&" + My.Resources.agendaLocationTitle
                writeAgendaNodeText(TreeView2.Nodes(0), chkTime.Checked, chkResponsible.Checked, chkLocation.Checked)

            Catch ex As Exception
            End Try

        Else
            Dim selNode As TreeNode = Nothing
            Try
                ' With no selection, selNode is Nothing and reading its Index throws. The catch
                ' only logs it, so nothing is added.
                selNode = TreeView2.SelectedNode

                Dim selNodeindex As Integer = selNode.Index
                ' Only a top-level selection adds an item. A selected child node adds nothing,
                ' though the duration control is still reset below.
                If selNode.Level = 0 Then
                    Dim newNode As New TreeNode
                    TreeView2.Nodes.Insert(selNodeindex + 1, newNode)
                    tempArr = Split(selNode.Tag, "&&&")
                    ' The new item starts and ends at the selected item's end time, so it has zero
                    ' length and the following items keep their times. Example: after an item
                    ' tagged 10:00 to 10:45, the new Tag begins 10:45&&&10:45.
                    TreeView2.Nodes(selNodeindex + 1).Tag = tempArr(1).Trim() + "&&&" + tempArr(1).Trim() + "&&&" + My.Resources.agendaSubjectTitle + "&&&" + My.Resources.agendaPersonTitle + "&&&" + My.Resources.agendaLocationTitle + "&&&" + "0"

                    writeAgendaNodeText(TreeView2.Nodes(selNodeindex + 1), chkTime.Checked, chkResponsible.Checked, chkLocation.Checked)
                    tempArr = Split(TreeView2.Nodes(selNodeindex + 1).Tag, "&&&")
                    TreeView2.SelectedNode = TreeView2.Nodes(selNodeindex + 1)
                End If
                ' Setting the control to 0 raises nudDuration_ValueChanged only if the value
                ' actually changes. That handler then recalculates from the newly selected item.
                Me.nudDuration.Value = 0
            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
                Catch exc As Exception
                End Try
            Finally
                TreeView2.Focus()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Treats nudStart as minutes after midnight and writes that time into txtStart. Then it walks
    ''' the top-level items in order: the first gets the new start, and each later one starts at the
    ''' previous end and keeps its own duration.
    ''' </summary>
    Private Sub nudStart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudStart.ValueChanged
        Dim startValue As Int64 = Convert.ToInt64(nudStart.Value)
        Dim timeArr() As String
        Dim durVal As Int64 = 0
        durVal = Convert.ToInt64(nudDuration.Value)
        Dim timeEnd As String
        Dim timeOne As Int32 = 0
        Dim timeTwo As Int32 = 0
        Dim timeArrStart As String
        ' Comparing a String with Nothing treats Nothing as an empty string, so this is false for
        ' an empty text box too.
        If chkTime.Checked And txtStart.Text <> Nothing Then

            ' If txtStart holds text that cannot be parsed, dateStart keeps its default value;
            ' it is set again below in either case.
            Dim dateStart As Date
            Date.TryParse(txtStart.Text, dateStart)
            With txtStart

                ' Both branches set the same value, so chTextStart does not change the result.
                ' Example: startValue 545 gives TimeSerial(9, 5, 0), and txtStart becomes 09:05.
                If chTextStart = False Then
                    dateStart = TimeSerial(startValue \ 60, startValue Mod 60, 0)
                    txtStart.Text = Format(dateStart, "HH") & ":" & Format(dateStart, "mm")
                ElseIf chTextStart = True Then
                    dateStart = TimeSerial(startValue \ 60, startValue Mod 60, 0)
                    txtStart.Text = Format(dateStart, "HH") & ":" & Format(dateStart, "mm")
                End If



            End With
            'Set timevalue in nodes and calculate endtime
            timeArrStart = txtStart.Text
            timeEnd = txtEnd.Text
            For Each checkNoder As TreeNode In TreeView2.Nodes
                ' Items with an empty label are skipped entirely, so they get no new times and do
                ' not move the running end.
                If checkNoder.Text > "" Then
                    If checkNoder.Index = 0 Then


                        timeArr = Split(checkNoder.Tag, "&&&")
                        ' durationFormat receives the item's stored start and end, and
                        ' tempDuration, read right after it, is added to minute counts. Example:
                        ' startValue 540 and tempDuration 30 give 570 minutes, shown as 09:30.
                        durationFormat(timeArr(0), timeArr(1))
                        timeOne = startValue + tempDuration
                        timeTwo = startValue + tempDuration
                        ' Hours are not wrapped at 24, so 1500 minutes is written as 25:00. This
                        ' end is later passed to timeOverflow.
                        timeEnd = Format((timeOne) \ 60, "00") & ":" & Format((timeTwo Mod 60), "00")
                        ' In duration mode the Tag and label are left unchanged, but timeEnd still
                        ' advances so the running end keeps moving through the list.
                        If rdoDuration.Checked = False Then
                            ' A five-field Tag stays five fields. Any other Tag is rebuilt with
                            ' six fields, keeping the sixth value.
                            If timeArr.Count = 5 Then
                                checkNoder.Tag = timeArrStart & "&&&" & timeEnd & "&&&" & timeArr(2) & "&&&" & timeArr(3) & "&&&" & timeArr(4)
                            Else
                                checkNoder.Tag = timeArrStart & "&&&" & timeEnd & "&&&" & timeArr(2) & "&&&" & timeArr(3) & "&&&" & timeArr(4) & "&&&" & timeArr(5)

                            End If
                            writeAgendaNodeText(checkNoder, chkTime.Checked, chkResponsible.Checked, chkLocation.Checked)

                        End If
                    ElseIf checkNoder.Index > 0 Then
                        timeArr = Split(checkNoder.Tag, "&&&")
                        durationFormat(timeArr(0), timeArr(1))
                        ' timeOne re-reads the previous end as minutes and adds this item's
                        ' tempDuration. timeTwo keeps a running total of startValue plus each
                        ' duration so far and supplies the minutes part. Example: a previous end
                        ' of 09:30 and tempDuration 15 give 585 minutes, so the item becomes 09:30
                        ' to 09:45.
                        Dim timeSplitEnd() As String = Split(timeEnd, ":")
                        timeOne = CInt(timeSplitEnd(0)) * 60 + CInt(timeSplitEnd(1))
                        timeOne = timeOne + tempDuration
                        timeTwo = timeTwo + tempDuration
                        timeArrStart = timeEnd
                        timeEnd = Format((timeOne) \ 60, "00") & ":" & Format((timeTwo Mod 60), "00")
                        If rdoDuration.Checked = False Then
                            If timeArr.Count = 5 Then
                                checkNoder.Tag = timeArrStart & "&&&" & timeEnd & "&&&" & timeArr(2) & "&&&" & timeArr(3) & "&&&" & timeArr(4)
                            Else
                                checkNoder.Tag = timeArrStart & "&&&" & timeEnd & "&&&" & timeArr(2) & "&&&" & timeArr(3) & "&&&" & timeArr(4) & "&&&" & timeArr(5)

                            End If
                            writeAgendaNodeText(checkNoder, chkTime.Checked, chkResponsible.Checked, chkLocation.Checked)

                        End If
                    End If

                End If

            Next
            TreeView2.Focus()

            ' timeOverflow receives the last item's start and end. txtEnd then shows tempTimeEnd
            ' as it stands after that call, which need not equal timeEnd. With no items, timeEnd
            ' is just txtEnd's own text.
            tempTimeEnd = timeEnd
            timeOverflow(timeArrStart, timeEnd)
            txtEnd.Text = tempTimeEnd

        End If

    End Sub

    ''' <summary>
    ''' Applies nudDuration, in minutes, to the selected item and shifts each later top-level item
    ''' to start where the one before it ends, keeping its own length. Items before the selection
    ''' keep their times. The two blocks below do the same recalculation, chosen by chTextDuration,
    ''' and only the first stores the duration in valueDuration.
    ''' </summary>
    Private Sub nudDuration_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDuration.ValueChanged
        Dim startValue As Int64 = Convert.ToInt64(nudStart.Value)
        Dim timeArr() As String
        Dim timeArrStart() As String
        Dim timeOne As Int32 = 0
        Dim timeTwo As Int32 = 0
        Dim timeArrDifTotal As Int32 = 0
        Dim timeArrDuration As Int64 = 0
        Dim timeArrDurationF As Int64 = 0
        Dim valueDurationF As Int64 = 0
        If chTextDuration = False AndAlso TreeView2.SelectedNode IsNot Nothing Then
            ' Nodes are visited in index order, so when a later item is handled, tempEnd holds the
            ' end of the item just before it.
            For Each checkNoder As TreeNode In TreeView2.Nodes
                ' This needs a selected node. With none, no item is recalculated.
                If TreeView2.SelectedNode.Index = checkNoder.Index Then

                    timeArr = Split(checkNoder.Tag, "&&&")
                    timeArrStart = Split(timeArr(0), ":")
                    Me.valueDuration = Convert.ToInt64(nudDuration.Value)
                    Me.txtDuration.Text = Format((valueDuration) \ 60, "00") & ":" & Format((valueDuration Mod 60), "00")
                    ' The selected item's start stays fixed and only its end moves. Example: start
                    ' 09:15 with 50 minutes gives (555 + 50) \ 60 = 10 and (15 + 50) Mod 60 = 5,
                    ' so tempEnd is 10:05. Hours are not wrapped, so 23:30 plus 60 gives 24:30.
                    tempEnd = Format((CInt(timeArrStart(0)) * 60 + CInt(timeArrStart(1)) + valueDuration) \ 60, "00") & ":" & Format(((CInt(timeArrStart(1)) + valueDuration) Mod 60), "00")
                    If timeArr.Count = 5 Then
                        checkNoder.Tag = timeArr(0) & "&&&" & tempEnd & "&&&" & timeArr(2) & "&&&" & timeArr(3) & "&&&" & timeArr(4)
                    Else
                        checkNoder.Tag = timeArr(0) & "&&&" & tempEnd & "&&&" & timeArr(2) & "&&&" & timeArr(3) & "&&&" & timeArr(4) & "&&&" & timeArr(5)
                    End If
                    writeAgendaNodeText(checkNoder, chkTime.Checked, chkResponsible.Checked, chkLocation.Checked)
                ElseIf TreeView2.SelectedNode.Index < checkNoder.Index Then
                    timeArr = Split(checkNoder.Tag, "&&&")

                    tempStart = tempEnd
                    timeArrStart = timeArr(0).Split(":")
                    Dim timeArrEnd() As String = timeArr(1).Split(":")
                    ' A later item keeps its own length, end minus start in minutes, and is moved
                    ' to begin at the previous end. Example: 10:00 to 10:45 has length 45, so
                    ' after a previous end of 10:05 it becomes 10:05 to 10:50.
                    timeArrDifTotal = (CInt(timeArrEnd(0)) - CInt(timeArrStart(0))) * 60 + (CInt(timeArrEnd(1)) - CInt(timeArrStart(1)))
                    timeArrStart = Split(tempStart, ":")

                    tempEnd = Format((CInt(timeArrStart(0)) * 60 + CInt(timeArrStart(1)) + timeArrDifTotal) \ 60, "00") & ":" & Format(((CInt(timeArrStart(1)) + timeArrDifTotal) Mod 60), "00")

                    If timeArr.Count = 5 Then
                        checkNoder.Tag = tempStart & "&&&" & tempEnd & "&&&" & timeArr(2) & "&&&" & timeArr(3) & "&&&" & timeArr(4)
                    Else
                        checkNoder.Tag = tempStart & "&&&" & tempEnd & "&&&" & timeArr(2) & "&&&" & timeArr(3) & "&&&" & timeArr(4) & "&&&" & timeArr(5)
                    End If
                    writeAgendaNodeText(checkNoder, chkTime.Checked, chkResponsible.Checked, chkLocation.Checked)
                End If


            Next
        End If


        ' Same recalculation as the block above for when chTextDuration is True, except that
        ' valueDuration is not updated here.
        If chTextDuration = True AndAlso TreeView2.SelectedNode IsNot Nothing Then
            timeArrDuration = Convert.ToInt64(nudDuration.Value)

            For Each checkNoder As TreeNode In TreeView2.Nodes
                If TreeView2.SelectedNode.Index = checkNoder.Index Then

                    Dim timeArrSel() As String = Split(checkNoder.Tag, "&&&")
                    timeArrStart = Split(timeArrSel(0), ":")
                    timeArrDuration = Convert.ToInt64(nudDuration.Value)

                    Me.txtDuration.Text = Format((timeArrDuration) \ 60, "00") & ":" & Format((timeArrDuration Mod 60), "00")

                    tempEnd = Format((CInt(timeArrStart(0)) * 60 + CInt(timeArrStart(1)) + timeArrDuration) \ 60, "00") & ":" & Format(((CInt(timeArrStart(1)) + timeArrDuration) Mod 60), "00")

                    If timeArrSel.Count = 5 Then
                        checkNoder.Tag = timeArrSel(0) & "&&&" & tempEnd & "&&&" & timeArrSel(2) & "&&&" & timeArrSel(3) & "&&&" & timeArrSel(4)
                    Else
                        checkNoder.Tag = timeArrSel(0) & "&&&" & tempEnd & "&&&" & timeArrSel(2) & "&&&" & timeArrSel(3) & "&&&" & timeArrSel(4) & "&&&" & timeArrSel(5)
                    End If
                    writeAgendaNodeText(checkNoder, chkTime.Checked, chkResponsible.Checked, chkLocation.Checked)
                ElseIf TreeView2.SelectedNode.Index < checkNoder.Index Then
                    timeArr = Split(checkNoder.Tag, "&&&")

                    tempStart = tempEnd
                    timeArrStart = Split(tempStart, ":")
                    timeArrStart = timeArr(0).Split(":")
                    Dim timeArrEnd() As String = timeArr(1).Split(":")
                    timeArrDifTotal = (CInt(timeArrEnd(0)) - CInt(timeArrStart(0))) * 60 + (CInt(timeArrEnd(1)) - CInt(timeArrStart(1)))
                    timeArrStart = Split(tempStart, ":")

                    tempEnd = Format((CInt(timeArrStart(0)) * 60 + CInt(timeArrStart(1)) + timeArrDifTotal) \ 60, "00") & ":" & Format(((CInt(timeArrStart(1)) + timeArrDifTotal) Mod 60), "00")

                    If timeArr.Count = 5 Then
                        checkNoder.Tag = tempStart & "&&&" & tempEnd & "&&&" & timeArr(2) & "&&&" & timeArr(3) & "&&&" & timeArr(4)
                    Else
                        checkNoder.Tag = tempStart & "&&&" & tempEnd & "&&&" & timeArr(2) & "&&&" & timeArr(3) & "&&&" & timeArr(4) & "&&&" & timeArr(5)
                    End If
                    writeAgendaNodeText(checkNoder, chkTime.Checked, chkResponsible.Checked, chkLocation.Checked)

                End If


            Next
        End If
        TreeView2.Focus()
        ' This handler does not assign tempTimeEnd itself, so txtEnd takes whatever value it last
        ' held, for example as set by nudStart_ValueChanged.
        txtEnd.Text = tempTimeEnd
    End Sub

End Class

' Handles the agenda form's option and edit events, keeping TreeView2's top-level nodes and their
' display text in step with the controls. Each agenda item lives in a node Tag as one string of
' fields joined by "&&&": start, end, theme, responsible, location, and sometimes a sixth field.
' The check boxes and radio buttons enable or disable their inputs and then redraw every top-level
' node through writeAgendaNodeText. The theme, responsible and location boxes rewrite one field of
' the selected node's Tag. The start and duration boxes are checked as hh:mm and copied into their
' up-down controls as minutes. The delete and move-down buttons rebuild the times so that each
' item starts where the one before it ends, passing values between steps through the tempStart,
' tempEnd and tempDuration fields.
Imports System.Text.RegularExpressions

Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hold "hh:mm" strings while times are rebuilt in the delete and move-down handlers; each
    ''' computed tempEnd becomes the next item's tempStart.
    ''' </summary>
    Dim tempStart$, tempEnd$ 'Für Berechnung der Endzeit (Function txtEnd)
    ''' <summary>
    ''' Item length in minutes; the handlers read it right after each durationFormat call and add it
    ''' to tempStart.
    ''' </summary>
    Dim tempDuration%

#Region "Events"
    ''' <summary>
    ''' Both branches end by redrawing every top-level node, because the text writeAgendaNodeText
    ''' builds depends on the three check box states passed in. Child nodes are not visited.
    ''' </summary>
    Private Sub chkTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTime.CheckedChanged
        If Me.chkTime.Checked Then
            Me.rdoDuration.Enabled = True
            Me.rdo24h.Enabled = True
            Me.rdo12h.Enabled = True

            Me.lblStart.Enabled = True
            Me.txtStart.Enabled = True
            Me.nudStart.Enabled = True
            Me.lblEnd.Enabled = True
            Me.txtEnd.Enabled = True
            Me.lblDuration.Enabled = True
            Me.txtDuration.Enabled = True
            Me.nudDuration.Enabled = True

            For Each n As TreeNode In Me.TreeView2.Nodes
                'Aussehen des Nodes anpassen
                writeAgendaNodeText(n, Me.chkTime.Checked, Me.chkResponsible.Checked, Me.chkLocation.Checked)
            Next
        Else
            Me.rdoDuration.Enabled = False
            Me.rdo24h.Enabled = False
            Me.rdo12h.Enabled = False

            Me.lblStart.Enabled = False
            Me.txtStart.Enabled = False
            Me.nudStart.Enabled = False
            Me.lblEnd.Enabled = False
            Me.txtEnd.Enabled = False
            Me.lblDuration.Enabled = False
            Me.txtDuration.Enabled = False
            Me.nudDuration.Enabled = False

            For Each n As TreeNode In Me.TreeView2.Nodes
                'Aussehen des Nodes anpassen
                writeAgendaNodeText(n, Me.chkTime.Checked, Me.chkResponsible.Checked, Me.chkLocation.Checked)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs when the start box loses focus, so a bad entry is caught before the start time is used
    ''' elsewhere.
    ''' </summary>
    Private Sub txtStart_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStart.LostFocus
        ' The selected node, if any, is tinted as edited.
        If Me.TreeView2.SelectedNode IsNot Nothing Then Me.TreeView2.SelectedNode.BackColor = Color.LightSteelBlue

        Dim cnt_start As Int64 = Convert.ToInt64(Me.nudStart.Value)
        Dim cnt_duration As Int64 = Convert.ToInt64(Me.nudDuration.Value) 'Endzeit ändert sich bei Änderung von Anfang um Differenz, Länge bleibt gleich

        ' IsMatch returns a Boolean, so comparing it with Nothing tests for False. This branch
        ' runs when the text is not exactly hh:mm with hour 00-23 and minute 00-59.
        If Regex.IsMatch(Me.txtStart.Text, "^(0[0-9]|1[0-9]|2[0-3]):([0-5][0-9])$") = Nothing Then
            ' On a bad entry, focus goes back to the box and its whole text is selected so it can
            ' be typed over.
            MsgBox(My.Resources.msgTimeFormatting)
            Me.txtStart.Focus()
            Me.txtStart.Select(0, Me.txtStart.TextLength)
        Else
            chTextStart = True
            Me.txtEnd.Text = Me.tempEnd

            Dim str() As String = Split(Me.txtStart.Text, ":")
            ' Converts hh:mm to minutes since midnight for nudStart; for example "09:30" gives 9 *
            ' 60 + 30 = 570.
            Me.nudStart.Value = CInt(str(0)) * 60 + CInt(str(1))
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both on the button being cleared and on the one being set. Acting only
    ''' when Checked is True gives one redraw per switch of the time format.
    ''' </summary>
    Private Sub rdo12h_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdo12h.CheckedChanged
        If Me.rdo12h.Checked = True Then
            For Each n As TreeNode In Me.TreeView2.Nodes
                'Aussehen des Nodes anpassen
                writeAgendaNodeText(n, Me.chkTime.Checked, Me.chkResponsible.Checked, Me.chkLocation.Checked)
            Next
        End If
    End Sub

    Private Sub rdo24h_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdo24h.CheckedChanged
        If Me.rdo24h.Checked = True Then
            For Each n As TreeNode In Me.TreeView2.Nodes
                'Aussehen des Nodes anpassen
                writeAgendaNodeText(n, Me.chkTime.Checked, Me.chkResponsible.Checked, Me.chkLocation.Checked)
            Next
        End If
    End Sub

    Private Sub rdoDuration_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoDuration.CheckedChanged
        If Me.rdoDuration.Checked = True Then
            For Each n As TreeNode In Me.TreeView2.Nodes
                'Aussehen des Nodes anpassen
                writeAgendaNodeText(n, Me.chkTime.Checked, Me.chkResponsible.Checked, Me.chkLocation.Checked)
            Next
        End If
    End Sub

    Private Sub chkResponsible_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkResponsible.CheckedChanged
        If Me.chkResponsible.Checked Then
            Me.txtResponsible.Enabled = True
            For Each n As TreeNode In Me.TreeView2.Nodes
                'Aussehen des Nodes anpassen
                writeAgendaNodeText(n, Me.chkTime.Checked, Me.chkResponsible.Checked, Me.chkLocation.Checked)
            Next
        Else
            Me.txtResponsible.Enabled = False
            For Each n As TreeNode In Me.TreeView2.Nodes
                'Aussehen des Nodes anpassen
                writeAgendaNodeText(n, Me.chkTime.Checked, Me.chkResponsible.Checked, Me.chkLocation.Checked)
            Next
        End If
    End Sub

    Private Sub chkLocation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLocation.CheckedChanged
        ' Same effect as the If/Else in chkResponsible_CheckedChanged, written as one assignment.
        Me.txtLocation.Enabled = Me.chkLocation.Checked
        For Each n As TreeNode In Me.TreeView2.Nodes
            'Aussehen des Nodes anpassen
            writeAgendaNodeText(n, Me.chkTime.Checked, Me.chkResponsible.Checked, Me.chkLocation.Checked)
        Next
    End Sub

    Private Sub txtDuration_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDuration.LostFocus
        Dim cnt_duration As Int64 = Convert.ToInt64(Me.nudStart.Value)
        Dim liHourDuration As Integer = 0, liMinDuration As Integer = 0, liHourStart As Integer = 0, liMinStart As Integer = 0, liStart As Integer = 0

        If Me.TreeView2.SelectedNode IsNot Nothing Then Me.TreeView2.SelectedNode.BackColor = Color.LightSteelBlue

        ' Unlike the start pattern, this one also accepts exactly "24:00", so a duration can span
        ' a whole day. This handler's message is a literal text rather than a resource.
        If Regex.IsMatch(Me.txtDuration.Text, "^(((0[0-9]|1[0-9]|2[0-3]):([0-5][0-9]))|(24:00))$") = Nothing Then
            MsgBox("Bitte geben Sie in diesem Format ""hh:mm"" ein!")
            Me.txtDuration.Focus()
            Me.txtDuration.Select(0, Me.txtDuration.TextLength)
        Else
            chTextDuration = True
            Dim str() As String = Split(Me.txtDuration.Text, ":")
            ' Duration in minutes; "01:45" gives 105 and "24:00" gives 1440.
            Me.nudDuration.Value = CInt(str(0)) * 60 + CInt(str(1))
        End If

    End Sub

    ''' <summary>
    ''' TextChanged fires on every keystroke, so the tag and node text are rewritten each time. With
    ''' no selected node there is no tag to rewrite.
    ''' </summary>
    Private Sub txtTheme_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTheme.TextChanged
        If Me.TreeView2.SelectedNode Is Nothing Then Exit Sub
        Me.TreeView2.SelectedNode.BackColor = Color.LightSteelBlue

        'Tag des Nodes erstellen, Start&&&Ende&&&Thema&&&Verantwortlicher&&&Ort
        Dim TagString = Split(CStr(Me.TreeView2.SelectedNode.Tag), "&&&")

        ' The tag must have at least five fields. With five fields the tag is rebuilt with five;
        ' with any other count it is rebuilt with six, the sixth carried over unchanged. In both
        ' cases only field 2, the theme, is replaced.
        If TagString.Count = 5 Then
            Me.TreeView2.SelectedNode.Tag = TagString(0) & "&&&" & TagString(1) & _
                                                "&&&" & Me.txtTheme.Text & _
                                                "&&&" & TagString(3) & "&&&" & TagString(4)
        Else
            'Startzeit, Endzeit, Thema, Dauer, Redner, Standort
            Me.TreeView2.SelectedNode.Tag = TagString(0) & "&&&" & TagString(1) & _
                                                "&&&" & Me.txtTheme.Text & _
                                                "&&&" & TagString(3) & "&&&" & TagString(4) & "&&&" & TagString(5)
        End If

        'Tagstring in Agendaeinträge schreiben
        writeAgendaNodeText(Me.TreeView2.SelectedNode, Me.chkTime.Checked, Me.chkResponsible.Checked, Me.chkLocation.Checked)

    End Sub

    Private Sub txtResponsible_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtResponsible.TextChanged
        If Me.TreeView2.SelectedNode Is Nothing Then Exit Sub
        Me.TreeView2.SelectedNode.BackColor = Color.LightSteelBlue

        'Tag des Nodes erstellen, Start&&&Ende&&&Thema&&&Verantwortlicher&&&Ort
        Dim TagString = Split(CStr(Me.TreeView2.SelectedNode.Tag), "&&&")

        ' In both layouts field 3 is the one replaced by txtResponsible and field 4 is carried
        ' over. The German comment's field list for six fields does not match these positions.
        If TagString.Count = 5 Then
            Me.TreeView2.SelectedNode.Tag = TagString(0) & "&&&" & TagString(1) & "&&&" & TagString(2) & "&&&" & Me.txtResponsible.Text & "&&&" & TagString(4)
        Else
            'Startzeit, Endzeit, Thema, Dauer, Redner, Standort
            Me.TreeView2.SelectedNode.Tag = TagString(0) & "&&&" & TagString(1) & "&&&" & TagString(2) & "&&&" & Me.txtResponsible.Text & "&&&" & TagString(4) & "&&&" & TagString(5)
        End If

        'Tagstring in Agendaeinträge schreiben
        writeAgendaNodeText(Me.TreeView2.SelectedNode, Me.chkTime.Checked, Me.chkResponsible.Checked, Me.chkLocation.Checked)

    End Sub

    Private Sub txtLocation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLocation.TextChanged
        If Me.TreeView2.SelectedNode Is Nothing Then Exit Sub
        Me.TreeView2.SelectedNode.BackColor = Color.LightSteelBlue
        'Tag des Nodes erstellen, Start&&&Ende&&&Thema&&&Verantwortlicher&&&Ort
        Dim TagString = Split(CStr(Me.TreeView2.SelectedNode.Tag), "&&&")

        ' Location always goes into field 4, whether the tag has five or six fields.
        If TagString.Count = 5 Then
            Me.TreeView2.SelectedNode.Tag = TagString(0) & "&&&" & TagString(1) & "&&&" & TagString(2) & "&&&" & TagString(3) & "&&&" & Me.txtLocation.Text
        Else
            'Startzeit, Endzeit, Thema, Dauer, Redner, Standort
            Me.TreeView2.SelectedNode.Tag = TagString(0) & "&&&" & TagString(1) & "&&&" & TagString(2) & "&&&" & TagString(3) & "&&&" & Me.txtLocation.Text & "&&&" & TagString(5)
        End If

        'Tagstring in Agendaeinträge schreiben
        writeAgendaNodeText(Me.TreeView2.SelectedNode, Me.chkTime.Checked, Me.chkResponsible.Checked, Me.chkLocation.Checked)

    End Sub

    Private Sub btnDeleteNodeAgenda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteNodeAgenda.Click
        Try
            ' With nothing selected this throws, and the Catch below logs it without changing the
            ' other nodes.
            Me.TreeView2.SelectedNode.Remove()
            ' The first remaining item starts at the agenda start in txtStart; the loop then
            ' chains each item from the end of the item before it.
            Me.tempStart = Me.txtStart.Text

            'Zeitpunkt zwischen den Eltern überprüfen
            Dim tmpTreeNode As TreeNode = Nothing
            Dim tmpTagString(), tmpTime() As String

            For Each n As TreeNode In Me.TreeView2.Nodes
                tmpTreeNode = n
                'Durchgangszeit und Aufzählungszeichen bestimmen
                tmpTagString = Split(CStr(tmpTreeNode.Tag), "&&&")

                'Durchgangszeit bestimmen
                durationFormat(tmpTagString(0), tmpTagString(1))

                'Startzeit bestimmen
                tmpTime = Split(Me.tempStart, ":")
                ' The hour part divides the full minute total, so the minute carry is included;
                ' the minute part is (minutes + duration) Mod 60. For example, 09:50 plus 25 gives
                ' 615 \ 60 = 10 and 75 Mod 60 = 15, so "10:15". Hours do not wrap: 23:30 plus 60
                ' gives "24:30".
                Me.tempEnd = Format((CInt(tmpTime(0)) * 60 + Me.tempDuration + CInt(tmpTime(1))) \ 60, "00") & ":" & Format((CInt(tmpTime(1)) + Me.tempDuration) Mod 60, "00")

                ' The tag is rebuilt as start, end, theme, responsible, location and any
                ' further fields, so only the two times change.
                tmpTreeNode.Tag = Me.tempStart & "&&&" & Me.tempEnd & "&&&" &
                                  String.Join("&&&", tmpTagString, 2, tmpTagString.Length - 2)
                ' Redraws at once so the node shows its new times before the loop moves to the
                ' next one.
                writeAgendaNodeText(tmpTreeNode, Me.chkTime.Checked, Me.chkResponsible.Checked, Me.chkLocation.Checked)
                'Startzeit für nächsten Eintrag festlegen
                Me.tempStart = Me.tempEnd
            Next

            'txtEnd anpassen
            tmpTagString = Split(CStr(tmpTreeNode.Tag), "&&&")
            ' After the loop tmpTreeNode is the last top-level node, so txtEnd shows when the
            ' whole agenda ends. If no nodes remain, tmpTreeNode is still Nothing and reading its
            ' Tag throws into the Catch.
            Me.txtEnd.Text = tmpTagString(1)

            'Fokus zurck auf Treeview setzen
            Me.TreeView2.Focus()
        Catch ex As Exception
            ' The inner Try discards any error from the log writer, so a failed log entry cannot
            ' escape the click handler.
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, _
                                                          ex.Message, ex.StackTrace)
            Catch exc As Exception
            End Try
        End Try
    End Sub

    Private Sub btnDownAgenda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownAgenda.Click
        Dim tmpTreeNode As TreeNode = Nothing, tmpTreeNodeStart As TreeNode
        Dim liHourDuration As Integer = 0, liMinDuration As Integer = 0, liHourStart As Integer = 0, liMinStart As Integer = 0, liStart As Integer = 0
        Dim tmpTagString() As String, tmpTimeString() As String, tmpTimeStartString() As String

        Try
            'aktuellen Treenode bestimmen 
            tmpTreeNodeStart = Me.TreeView2.SelectedNode

            'Startzeit und Endzeit tauschen
            ''Knoten über denen Abfolge prüfen
            For Each n As TreeNode In Me.TreeView2.Nodes
                ' The matching node is the selected one, and only its Tag is swapped with the next
                ' node's. The node objects stay where they are, so the item moves down by trading
                ' data. If the last node is selected, NextNode is Nothing, the access throws, and
                ' the Catch logs it.
                If tmpTreeNodeStart.Index = n.Index Then
                    'Datenaustausch der Nodes
                    Dim tmpString As String = n.NextNode.Tag
                    n.NextNode.Tag = tmpTreeNodeStart.Tag
                    n.Tag = tmpString
                End If
            Next

            ''Gibt es Knoten oberhalb des gewählten Knotens, die verändert werden müssen
            For Each n As TreeNode In Me.TreeView2.Nodes
                'Prüfen ob Anschlusszeitzeitraum angepasst werden muss
                If n.Index >= tmpTreeNodeStart.Index And n.Index <> 0 Then
                    ' Nodes are visited in index order, so the previous node's Tag already has its
                    ' rebuilt end by the time this node reads it. Nodes above the selected one
                    ' keep their times.
                    tmpTimeStartString = Split(CStr(n.PrevNode.Tag), "&&&")
                    Me.tempStart = tmpTimeStartString(1).Trim

                    'aktuelle Zeit bestimmen
                    tmpTagString = Split(CStr(n.Tag), "&&&")
                    ' In 12-hour mode both stored times go through ConvertTagTimeToDe before
                    ' the duration is read. The computed end goes through the same call before it
                    ' is stored.
                    If Me.rdo12h.Checked Then
                        tmpTagString(0) = ConvertTagTimeToDe(tmpTagString(0))
                        tmpTagString(1) = ConvertTagTimeToDe(tmpTagString(1))
                    End If

                    'Durchgangszeit bestimmen und Ende anpassen
                    durationFormat(tmpTagString(0), tmpTagString(1))

                    tmpTimeString = Split(Me.tempStart, ":")
                    ' Same start-plus-duration arithmetic as in btnDeleteNodeAgenda_Click. The
                    ' duration comes from this node's stored start and end, so each item keeps its
                    ' length while its start shifts.
                    Me.tempEnd = Format((CInt(tmpTimeString(0)) * 60 + CInt(tmpTimeString(1)) + Me.tempDuration) \ 60, "00") & ":" & Format((CInt(tmpTimeString(1)) + Me.tempDuration) Mod 60, "00")
                    If Me.rdo12h.Checked Then
                        Me.tempEnd = ConvertTagTimeToDe(Me.tempEnd)
                    End If
                    ' With five fields the tag is rebuilt with five, otherwise with six; only
                    ' start and end change.
                    If tmpTagString.Count = 5 Then
                        n.Tag = Me.tempStart & "&&&" & Me.tempEnd & "&&&" _
                                & tmpTagString(2) & "&&&" & tmpTagString(3) & "&&&" & tmpTagString(4)
                    Else
                        n.Tag = Me.tempStart & "&&&" & Me.tempEnd & "&&&" _
                                     & tmpTagString(2) & "&&&" & tmpTagString(3) & "&&&" & tmpTagString(4) _
                                     & "&&&" & tmpTagString(5)
                    End If

                    'Text schreiben
                    writeAgendaNodeText(n, Me.chkTime.Checked, Me.chkResponsible.Checked, Me.chkLocation.Checked)

                End If

                'Prüfen ob Anfangszeitpunkt angepasst werden muss
                If n.Index = 0 Then
                    ' Index 0 is handled apart from the branch above, so the first node is rebuilt
                    ' on every click, wherever the selection is.
                    tmpTimeStartString = Split(CStr(n.Tag), "&&&")
                    Me.tempStart = tmpTimeStartString(1).Trim

                    'aktuelle Zeit bestimmen
                    tmpTagString = Split(CStr(n.Tag), "&&&")
                    If Me.rdo12h.Checked Then
                        tmpTagString(0) = ConvertTagTimeToDe(tmpTagString(0))
                        tmpTagString(1) = ConvertTagTimeToDe(tmpTagString(1))
                    End If

                    'Durchgangszeit bestimmen und Ende anpassen
                    durationFormat(tmpTagString(0), tmpTagString(1))
                    ' Replaces the value read just above, so the first item always starts at the
                    ' agenda start in txtStart. For example, with txtStart 09:00 and items A
                    ' 09:00–09:30 and B 09:30–09:45, moving A down makes B run 09:00–09:15 and A
                    ' 09:15–09:45.
                    Me.tempStart = Me.txtStart.Text

                    tmpTimeString = Split(Me.tempStart, ":")
                    Me.tempEnd = Format((CInt(tmpTimeString(0)) * 60 + CInt(tmpTimeString(1)) + Me.tempDuration) \ 60, "00") & ":" & Format((CInt(tmpTimeString(1)) + Me.tempDuration) Mod 60, "00")
                    If Me.rdo12h.Checked Then
                        Me.tempEnd = ConvertTagTimeToDe(Me.tempEnd)
                    End If
                    If tmpTagString.Count = 5 Then
                        n.Tag = Me.tempStart & "&&&" & Me.tempEnd & "&&&" _
                                & tmpTagString(2) & "&&&" & tmpTagString(3) & "&&&" & tmpTagString(4)
                    Else
                        n.Tag = Me.tempStart & "&&&" & Me.tempEnd & "&&&" _
                                     & tmpTagString(2) & "&&&" & tmpTagString(3) & "&&&" & tmpTagString(4) _
                                     & "&&&" & tmpTagString(5)
                    End If

                    'Text schreiben
                    writeAgendaNodeText(n, Me.chkTime.Checked, Me.chkResponsible.Checked, Me.chkLocation.Checked)
                End If
            Next

            'aktuelle Auswahl nach unten verschieben in Treeview
            Me.TreeView2.SelectedNode = tmpTreeNodeStart.NextNode

        Catch ex As Exception
            Try
                ' Logs under the handler's own method name, taken by reflection, together with the
                ' exception's message and stack trace.
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, _
                                                          ex.Message, ex.StackTrace)
            Catch exc As Exception
            End Try
        Finally
            'Fokus zurck auf Treeview setzen
            Me.TreeView2.Focus()
        End Try
    End Sub
#End Region

End Class

' Maintains the agenda list of a PowerPoint add-in form. Each TreeView2 node keeps its item in Tag
' as "&&&"-separated fields (start, end, theme, responsible, location, sometimes a sixth), and
' writeAgendaNodeText rebuilds its visible Text from that Tag according to the time, person and
' location checkboxes and the 12h/24h/duration radio buttons. Moving an item up swaps Tags, then
' recalculates a gap-free schedule: the first item starts at txtStart and each later one starts at
' its predecessor's end, keeping its own duration. Times are "H:mm" strings whose hour may run
' past 23, and timeOverflow wraps them only for display. The helpers return results through shared
' class fields (tempDuration, timeDuration, tempTimeStart, tempTimeEnd, tempStart, tempEnd), so
' each helper must run before those fields are read.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Office.Interop
Imports System.Globalization
Imports System.Configuration.Install
Imports System.Threading
Imports System.Reflection
Imports System.Math

Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form

#Region "private Declarations"


#End Region

#Region "Move UP / Down - Button"


    ''' <summary>
    ''' Moves the selected agenda item one place up by exchanging Tag data with the node above, not
    ''' by moving TreeNode objects, and then re-times the list. When the first node is selected,
    ''' PrevNode is Nothing, so the resulting exception is logged and nothing changes.
    ''' </summary>
    Private Sub btnUpAgenda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpAgenda.Click
        Try

            Dim current As TreeNode = Nothing
            Dim posA As Integer = 65
            Dim posB As Integer = 0
            Dim temp As Integer = 0
            Dim tempStartInt As Integer = 0
            Dim tempPos As Integer = 0
            Dim tempStartAgenda As Integer = 0
            Dim strAgendaTag As String
            Dim arTimeStart() As String

            ' current must stay the originally selected node for the whole method, because both
            ' loops and the final reselection are measured from current.PrevNode.
            current = TreeView2.SelectedNode

            ' kopiere Tag
            For Each node As TreeNode In TreeView2.Nodes

                ' Only the node matching the selection swaps Tags with its predecessor, so the
                ' moved item's data now sits one index higher in the list.
                If current.Index = node.Index Then
                    strAgendaTag = CStr(node.PrevNode.Tag)
                    node.PrevNode.Tag = current.Tag
                    node.Tag = strAgendaTag
                End If

            Next


            ' beginne bei von nach unten - ersten AgendaNode danach Start und Endzeiten angepasst
            For Each nodeData As TreeNode In TreeView2.Nodes

                ' Nothing compared with an Integer is 0, so index 0 is excluded here and handled
                ' by the block further down. Nodes above the previous slot keep their times.
                If nodeData.Index >= current.PrevNode.Index And nodeData.Index <> Nothing Then


                    ' ermittle Startzeit des vorrigen Agenda Punktes  (Strings werden ermittelt)
                    arTimeStart = Split(nodeData.PrevNode.Tag, "&&&")
                    ' wenn verschoben-Node nicht der ersten Element ist
                    ' wird die Startzeit des vorigen Eintrages als für den nächsten Start benoetigt
                    ' wird in variable gespeichert (tempStart)  - nach loop der ende als var start benutzt

                    tempStart = arTimeStart(1).Trim

                    ' The node's own start and end give its duration, which is kept while its
                    ' start shifts. In 12h mode, both are turned into 24-hour text first so that
                    ' durationFormat can add up plain numbers.
                    Dim ArTimeValues() As String = Split(nodeData.Tag, "&&&")
                    If rdo12h.Checked = True Then
                        ArTimeValues(0) = ConvertTagTimeToDe(ArTimeValues(0))
                        ArTimeValues(1) = ConvertTagTimeToDe(ArTimeValues(1))
                    End If

                    'Start Strings zu Integer umwandeln und Dauer ermitteln - timeDauer mit string gefüllt
                    Call durationFormat(ArTimeValues(0), ArTimeValues(1))


                    ' umrechnen auf Endzeit des selektierten Agenda-TreeViewItems (Verschiebungen von 0 - MaxLength)
                    Dim arTime() As String
                    ' End = start + duration, built from whole minutes. Example: start "09:45"
                    ' with tempDuration 30 gives (540+45+30)\60 = 10 and (45+30) Mod 60 = 15, so
                    ' "10:15". A start of "23:30" with 60 minutes gives "24:30", and the hour is
                    ' deliberately left above 23.
                    arTime = Split(tempStart, ":")            ' 9:0 => ["9"]["0"]
                    tempEnd = Format((CInt(arTime(0)) * 60 + CInt(arTime(1)) + tempDuration) \ 60, "00") _
                        & ":" & Format((CInt(arTime(1)) + tempDuration) Mod 60, "00")

                    ' konvertieren
                    If rdo12h.Checked = True Then tempEnd = ConvertTagTimeToDe(tempEnd)


                    ' Tags carry five or six fields. Any count other than 5 reads index 5, so the
                    ' theme, responsible and location fields (and the optional sixth) are carried
                    ' over unchanged.
                    If ArTimeValues.Count = 5 Then
                        nodeData.Tag = tempStart & "&&&" & tempEnd & "&&&" & ArTimeValues(2) & "&&&" & ArTimeValues(3) & "&&&" & ArTimeValues(4)
                    Else
                        nodeData.Tag = tempStart & "&&&" & tempEnd & "&&&" & ArTimeValues(2) & "&&&" & ArTimeValues(3) & "&&&" & ArTimeValues(4) _
                         & "&&&" & ArTimeValues(5)

                    End If


                    ' setzen von neuen Tags und Texten sollte dann passieren

                    Call writeAgendaNodeText(nodeData, chkTime.Checked, chkResponsible.Checked, chkLocation.Checked)

                End If

                ' Start und end Zeit sollten nur für die erste Objekt angepasst werden
                '---------------------------------------------------------------------
                If nodeData.Index = 0 Then

                    ' ermittle Startzeit
                    arTimeStart = Split(nodeData.Tag, "&&&")
                    ' This value is replaced at txtStart below; only the duration taken from the
                    ' node's own times matters for the first item.
                    tempStart = arTimeStart(1).Trim

                    Dim ArTimeValues() As String = Split(nodeData.Tag, "&&&")
                    If rdo12h.Checked = True Then
                        ArTimeValues(0) = ConvertTagTimeToDe(ArTimeValues(0))
                        ArTimeValues(1) = ConvertTagTimeToDe(ArTimeValues(1))
                    End If

                    'Start Strings zu Integer umwandeln und Dauer ermitteln - timeDauer mit string gefüllt
                    Call durationFormat(ArTimeValues(0), ArTimeValues(1))

                    ' The first item always starts at the form's start time, which must be "H:mm"
                    ' with numeric parts because it is split and converted with CInt just below.
                    tempStart = txtStart.Text

                    ' umrechnen auf Endzeit des selektierten Agenda-TreeViewItems (Verschiebungen von 0 - MaxLength)
                    Dim arTime() As String
                    arTime = Split(tempStart, ":")            ' 9:0 => ["9"]["0"]
                    ' Same end calculation as above. Because For Each walks nodes in index order,
                    ' the first node is rewritten before index 1 reads its end through
                    ' PrevNode.Tag.
                    tempEnd = Format((CInt(arTime(0)) * 60 + CInt(arTime(1)) + tempDuration) \ 60, "00") _
                        & ":" & Format((CInt(arTime(1)) + tempDuration) Mod 60, "00")

                    ' konvertieren
                    If rdo12h.Checked = True Then tempEnd = ConvertTagTimeToDe(tempEnd)


                    If ArTimeValues.Count = 5 Then
                        nodeData.Tag = tempStart & "&&&" & tempEnd & "&&&" & ArTimeValues(2) & "&&&" & ArTimeValues(3) & "&&&" & ArTimeValues(4)
                    Else
                        nodeData.Tag = tempStart & "&&&" & tempEnd & "&&&" & ArTimeValues(2) & "&&&" & ArTimeValues(3) & "&&&" & ArTimeValues(4) _
                         & "&&&" & ArTimeValues(5)
                    End If

                    Call writeAgendaNodeText(nodeData, chkTime.Checked, chkResponsible.Checked, chkLocation.Checked)

                End If


            Next nodeData


            ' setze selektierten TreeViewNode eine Index nach unten
            TreeView2.SelectedNode = current.PrevNode

        Catch ex As Exception

            ' Logging sits in its own Try so that a failing logger cannot raise out of the click
            ' handler.
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch exict As Exception
                ' just a fallback
            End Try

        Finally
            ' Runs on success and on failure, so keyboard focus always returns to the tree after
            ' the button click.
            TreeView2.Focus()
        End Try

    End Sub


#End Region

#Region "TreeViewSelectedIndexChange"


    ''' <summary>
    ''' Fills the edit controls from the selected node's Tag, including the duration in "HH:mm" and
    ''' in minutes.
    ''' </summary>
    Private Sub TreeView2_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView2.AfterSelect

        ' first set the tree back to normal

        For Each nde As TreeNode In TreeView2.Nodes
            ' TreeView2.Nodes holds only root-level nodes, so only those have their highlight
            ' cleared.
            nde.BackColor = Color.Transparent
        Next

        'gefundener Tag wird benoetigt:  Time | Duration | Theme | Responsible | Location

        Dim dataItems() As String = Split(TreeView2.SelectedNode.Tag, "&&&")
        Dim time1() As String
        Dim time2() As String
        Dim duration As Long

        ' With 12h display and times shown, the Tag may hold 12-hour text. It is converted to
        ' 24-hour form first, because CInt on the minute part would fail on an AM/PM suffix.
        If rdo12h.Checked = True And chkTime.Checked = True Then
            dataItems(0) = ConvertTagTimeToDe(dataItems(0))
            dataItems(1) = ConvertTagTimeToDe(dataItems(1))
        End If

        time1 = dataItems(0).Split(":")
        time2 = dataItems(1).Split(":")

        ' komplett als Minuten ausgeben (00:75)
        duration = (CInt(time2(0)) - CInt(time1(0))) * 60 + (CInt(time2(1)) - CInt(time1(1)))

        ' Example: "09:00" to "10:15" gives (10-9)*60 + (15-0) = 75 minutes, shown as "01:15".
        txtDuration.Text = Format(duration \ 60, "00") & ":" & Format(duration Mod 60, "00")
        ' A NumericUpDown throws ArgumentOutOfRangeException when the value lies outside its
        ' Minimum and Maximum.
        nudDuration.Value = duration

        ' Zuweisung der Values	
        If chkResponsible.Checked = True And chkLocation.Checked = True And chkTime.Checked = True Then
            ' Each branch writes only the fields that are currently visible, so a hidden
            ' responsible or location box keeps whatever text it held before.
            txtTheme.Text = dataItems(2).Trim
            txtResponsible.Text = dataItems(3).Trim
            txtLocation.Text = dataItems(4).Trim

        ElseIf chkResponsible.Checked = False And chkLocation.Checked = True And chkTime.Checked = True Then
            txtTheme.Text = dataItems(2)
            txtLocation.Text = dataItems(4).Trim

        ElseIf chkResponsible.Checked = True And chkLocation.Checked = False And chkTime.Checked = True Then
            txtTheme.Text = dataItems(2)
            txtResponsible.Text = dataItems(3)

        ElseIf chkResponsible.Checked = True And chkLocation.Checked = True And chkTime.Checked = False Then
            txtTheme.Text = dataItems(2)
            txtResponsible.Text = dataItems(3)
            txtLocation.Text = dataItems(4).Trim

        ElseIf chkResponsible.Checked = False And chkLocation.Checked = False And chkTime.Checked = True Then
            txtTheme.Text = dataItems(2)

        ElseIf chkResponsible.Checked = False And chkLocation.Checked = True And chkTime.Checked = False Then
            txtTheme.Text = dataItems(2)
            txtLocation.Text = dataItems(4).Trim

        ElseIf chkResponsible.Checked = True And chkLocation.Checked = False And chkTime.Checked = False Then
            txtTheme.Text = dataItems(2)
            txtResponsible.Text = dataItems(3)

        ElseIf chkResponsible.Checked = False And chkLocation.Checked = False And chkTime.Checked = False Then
            txtTheme.Text = dataItems(2)
        End If

        ' Focus wegnehmen
        TreeView2.Focus()


    End Sub

#End Region

#Region "delete AgendaSlides"

    ''' <summary>
    ''' Deletes the slide with the given SlideID and keeps mSlidePosition pointing at the same slide
    ''' it pointed to before the deletion.
    ''' </summary>
    Private Sub deleteAgendaSlide(ByVal slideId As Integer)
        Dim tempSlide As Slide

        Try

            ' SlideID stays stable while slides are reordered, whereas SlideIndex changes, which
            ' is why the lookup goes by ID.
            tempSlide = Globals.ThisAddIn.Application.ActivePresentation.Slides.FindBySlideID(slideId)

            ' planSlide wird geloescht
            ' Location in Powerpoint um 1 vermindern da ja eins seine Location direkt nach unten veraendert
            If tempSlide.SlideIndex <= mSlidePosition Then mSlidePosition -= 1

            ' Any exception from the lookup or the deletion is swallowed. If the lookup fails,
            ' mSlidePosition is left as it was.
            tempSlide.Delete()


        Catch ex As Exception
        End Try

    End Sub

#End Region


#Region "Convert Date Time"


    ''' <summary>
    ''' Parses a time in one culture and reformats it for another. Example: ("14:30", "de", "en")
    ''' returns "02:30" and ("2:30 PM", "en", "de") returns "14:30". Hours above 23 make
    ''' DateTime.Parse throw; with only Finally and no Catch, that exception reaches the caller
    ''' after the culture is restored.
    ''' </summary>
    Friend Function ConvertDateTimeToCulture(ByVal sDateTime As String, ByVal NameInputCulture As String, ByVal NameOutputCulture As String) As String

        Dim InputCulture = New CultureInfo(NameInputCulture)
        Dim OutputCulture = CultureInfo.CreateSpecificCulture(NameOutputCulture)
        Dim originalCulture As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        Try
            System.Threading.Thread.CurrentThread.CurrentCulture = InputCulture
            ' NoCurrentDateDefault keeps a time-only string from picking up today's date. Only the
            ' time part is used afterwards.
            Dim date1 As DateTime = DateTime.Parse(sDateTime, InputCulture, System.Globalization.DateTimeStyles.NoCurrentDateDefault)

            ' The output culture is current only while the result is formatted; the thread's
            ' original culture is restored before the function returns.
            System.Threading.Thread.CurrentThread.CurrentCulture = OutputCulture


            ' "hh" is the 12-hour hour and the pattern has no "tt", so the result carries no AM/PM
            ' marker. The ":" in the pattern takes the time separator of the current culture,
            ' which is why the output culture is set first.
            If NameOutputCulture = "en" Then
                Return Format(date1, "hh:mm")

            ElseIf NameOutputCulture = "de" Then
                Return Format(date1, "HH:mm")

            Else
                Return Format(date1, "hh:mm")

            End If
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = originalCulture
        End Try


    End Function

    ''' <summary>
    ''' Converts a Tag time to 24-hour text. Hours above 23 are already in 24-hour form and are
    ''' returned as they are, because they cannot be parsed.
    ''' </summary>
    Private Function ConvertTagTimeToDe(ByVal sTime As String) As String
        Dim hour As Integer
        ' Any hour that does not parse as a number falls through to the culture conversion.
        ' Example: "2:30 PM" has hour "2", so it becomes "14:30", while "25:30" comes back
        ' unchanged.
        If Integer.TryParse(Split(sTime, ":")(0).Trim, hour) AndAlso hour > 23 Then Return sTime
        Return ConvertDateTimeToCulture(sTime, "en", "de")
    End Function


#End Region


#Region "write AgendaNode Text"

    ''' <summary>
    ''' Rebuilds a node's display text from its Tag. Exactly one of the eight visibility
    ''' combinations applies, and the fields are separated by ten spaces. In 12h or 24h mode the
    ''' text shows "start - end"; in duration mode it shows the elapsed "HH:mm" instead.
    ''' </summary>
    Public Sub writeAgendaNodeText(ByVal ndItem As TreeNode, ByVal timeVisible As Boolean, ByVal personVisible As Boolean, ByVal locationVisible As Boolean)

        ' The Tag must have at least five fields or an index error is raised; a sixth field is not
        ' displayed.
        Dim arTempStr() As String = Strings.Split(CStr(ndItem.Tag), "&&&")

        Dim tempStartTime As String = arTempStr(0).Trim
        Dim tempEndTime As String = arTempStr(1).Trim
        Dim tempTheme As String = arTempStr(2).Trim
        Dim tempPerson As String = arTempStr(3).Trim
        Dim tempLocation As String = arTempStr(4).Trim

        If timeVisible = False And personVisible = True And locationVisible = True Then
            ' person - location
            ndItem.Text = tempTheme & "".PadLeft(10, " "c) & tempPerson & "".PadLeft(10, " "c) & tempLocation

        End If
        If timeVisible = True And personVisible = True And locationVisible = True Then
            ' Zeiten dürfen zwischen 0:00 und 23:59 liegen, höher Zahlen in der Form von 25:30 müssen zurückgewandelt werden, sonst Exception
            tempTimeStart = tempStartTime
            tempTimeEnd = tempEndTime

            ' timeOverflow takes its arguments by value and returns the wrapped times through
            ' tempTimeStart and tempTimeEnd. Example: "24:30" becomes "00:30".
            Call timeOverflow(tempTimeStart, tempTimeEnd)

            ' After wrapping, the hours are 0–23 in 24-hour form, so they are parsed as "de" and
            ' printed as 12-hour "en". Example: "13:05" is shown as "01:05".
            If rdo12h.Checked = True Then
                'durch Parss() konvertierte Times zu 12-h Format - ConvertToCulture verwendet
                tempTimeStart = ConvertDateTimeToCulture(tempTimeStart, "de", "en")
                tempTimeEnd = ConvertDateTimeToCulture(tempTimeEnd, "de", "en")
                ndItem.Text = tempTimeStart & " - " & tempTimeEnd & "".PadLeft(10, " "c) & tempTheme & "".PadLeft(10, " "c) & tempPerson & "".PadLeft(10, " "c) & tempLocation

            End If
            If rdo24h.Checked = True Then
                ndItem.Text = tempTimeStart & " - " & tempTimeEnd & "".PadLeft(10, " "c) & tempTheme & "".PadLeft(10, " "c) & tempPerson & "".PadLeft(10, " "c) & tempLocation

            End If
            ' Duration uses the raw Tag times before wrapping. Example: "23:30" to "24:30" gives
            ' "01:00" rather than a negative span.
            If rdoDuration.Checked = True Then
                ' ermittelt timeDuration als formatierten string
                Call durationFormat(tempStartTime, tempEndTime)
                ndItem.Text = timeDuration & "".PadLeft(10, " "c) & tempTheme & "".PadLeft(10, " "c) & tempPerson & "".PadLeft(10, " "c) & tempLocation
            End If
        End If

        If timeVisible = False And personVisible = True And locationVisible = False Then
            ndItem.Text = tempTheme & "".PadLeft(10, " "c) & tempPerson
        End If
        If timeVisible = False And personVisible = False And locationVisible = True Then
            ndItem.Text = tempTheme & "".PadLeft(10, " "c) & tempLocation
        End If
        If timeVisible = True And personVisible = False And locationVisible = True Then
            tempTimeStart = tempStartTime
            tempTimeEnd = tempEndTime

            Call timeOverflow(tempTimeStart, tempTimeEnd)


            If rdo12h.Checked = True Then
                'durch Parss() konvertierte Times zu 12-h Format - ConvertToCulture verwendet
                tempTimeStart = ConvertDateTimeToCulture(tempTimeStart, "de", "en")
                tempTimeEnd = ConvertDateTimeToCulture(tempTimeEnd, "de", "en")
                ndItem.Text = tempTimeStart & " - " & tempTimeEnd & "".PadLeft(10, " "c) & tempTheme & "".PadLeft(10, " "c) & tempLocation

            End If
            If rdo24h.Checked = True Then
                ndItem.Text = tempTimeStart & " - " & tempTimeEnd & "".PadLeft(10, " "c) & tempTheme & "".PadLeft(10, " "c) & tempLocation

            End If
            If rdoDuration.Checked = True Then
                ' ermittelt timeDuration als formatierten string
                Call durationFormat(tempStartTime, tempEndTime)
                ndItem.Text = timeDuration & "".PadLeft(10, " "c) & tempTheme & "".PadLeft(10, " "c) & tempLocation
            End If
        End If
        ' With every option off, only the theme is shown and none of the time helpers run.
        If timeVisible = False And personVisible = False And locationVisible = False Then
            ndItem.Text = tempTheme

            ' Konvertierung 12h / 24 h unnoetig da nur Thema wie es ist eingetragen wird
        End If
        If timeVisible = True And personVisible = False And locationVisible = False Then
            tempTimeStart = tempStartTime
            tempTimeEnd = tempEndTime

            Call timeOverflow(tempTimeStart, tempTimeEnd)

            If rdo12h.Checked = True Then
                'durch Parss() konvertierte Times zu 12-h Format - ConvertToCulture verwendet
                tempTimeStart = ConvertDateTimeToCulture(tempTimeStart, "de", "en")
                tempTimeEnd = ConvertDateTimeToCulture(tempTimeEnd, "de", "en")
                ndItem.Text = tempTimeStart & " - " & tempTimeEnd & "".PadLeft(10, " "c) & tempTheme

            End If
            If rdo24h.Checked = True Then
                ndItem.Text = tempTimeStart & " - " & tempTimeEnd & "".PadLeft(10, " "c) & tempTheme

            End If
            If rdoDuration.Checked = True Then
                ' ermittelt timeDuration als formatierten string
                Call durationFormat(tempStartTime, tempEndTime)
                ndItem.Text = timeDuration & "".PadLeft(10, " "c) & tempTheme
            End If
        End If
        If timeVisible = True And personVisible = True And locationVisible = False Then
            tempTimeStart = tempStartTime
            tempTimeEnd = tempEndTime

            Call timeOverflow(tempTimeStart, tempTimeEnd)


            If rdo12h.Checked = True Then
                'durch Parss() konvertierte Times zu 12-h Format - ConvertToCulture verwendet
                tempTimeStart = ConvertDateTimeToCulture(tempTimeStart, "de", "en")
                tempTimeEnd = ConvertDateTimeToCulture(tempTimeEnd, "de", "en")
                ndItem.Text = tempTimeStart & " - " & tempTimeEnd & "".PadLeft(10, " "c) & tempTheme & "".PadLeft(10, " "c) & tempPerson

            End If
            If rdo24h.Checked = True Then
                ndItem.Text = tempTimeStart & " - " & tempTimeEnd & "".PadLeft(10, " "c) & tempTheme & "".PadLeft(10, " "c) & tempPerson

            End If
            If rdoDuration.Checked = True Then
                ' ermittelt timeDuration als formatierten string
                Call durationFormat(tempStartTime, tempEndTime)
                ndItem.Text = timeDuration & "".PadLeft(10, " "c) & tempTheme & "".PadLeft(10, " "c) & tempPerson

            End If
        End If

    End Sub

#End Region


#Region "write AgendaNode Tag"

    ''' <summary>
    ''' Parses node text of the form "start - end &lt;theme&gt; &lt;person&gt; location" back into a
    ''' five-field Tag. Example: "09:00 - 10:00 &lt;Intro&gt; &lt;Lead&gt; Room 1" becomes
    ''' "09:00&amp;&amp;&amp;10:00&amp;&amp;&amp;Intro&amp;&amp;&amp;Lead&amp;&amp;&amp;Room 1".
    ''' </summary>
    Public Sub writeAgendaNodeTag(ByVal ndItem As TreeNode)

        Dim tempText As String = ndItem.Text
        ' Text without two "<" markers, or without a "-" before the first one, raises an index
        ' error further down.
        Dim arTempStr() As String = tempText.Split("<")
        Dim tempTimeDisplay() As String = arTempStr(0).Split("-")

        Dim tempStartTime As String = tempTimeDisplay(0).Trim
        Dim tempEndTime As String = tempTimeDisplay(1).Trim
        ' The theme is the text between the first "<" and the ">" that follows it. The person and
        ' location come from the segment after the second "<", split at its ">".
        Dim tempTheme As String = ndItem.Text.Split("<")(1).Split(">")(0).Trim
        Dim tempPerson As String = ndItem.Text.Split("<")(2).Split(">")(0).Trim
        Dim tempLocation As String = tempPerson
        tempLocation = ndItem.Text.Split("<")(2).Split(">")(1).Trim

        ' Only five fields are written, so any sixth field the Tag held before is dropped.
        ndItem.Tag = tempStartTime & "&&&" & tempEndTime & "&&&" & tempTheme & "&&&" & tempPerson & "&&&" & tempLocation

    End Sub

#End Region

#Region "Time Duration Format"


    ''' <summary>
    ''' Computes end minus start in minutes and stores the result in tempDuration as an integer and
    ''' in timeDuration as "HH:mm" text. Both arguments must be "H:mm" with numeric parts; a suffix
    ''' such as " PM" makes CInt throw.
    ''' </summary>
    Public Sub durationFormat(ByVal timeStart As String, ByVal timeEnd As String)

        Dim time1() As String
        time1 = Strings.Split(timeStart, ":") ' 9:0 => ("9"),("0") => *60 | in minuten (/60,%60),  9:0 = 540, 9:45 = 585

        Dim timeTemp1 As Integer
        ' Example: "9:45" gives 9*60 + 45 = 585 minutes since midnight. Hours above 23 simply give
        ' larger counts.
        timeTemp1 = CInt(time1(0)) * 60 + CInt(time1(1))

        Dim time2() As String
        time2 = Strings.Split(timeEnd, ":") ' 9:0 => ("9"),("0") => AMPM muss durch tempEnd überprüft werden

        Dim timeTemp2 As Integer
        timeTemp2 = CInt(time2(0)) * 60 + CInt(time2(1))

        ' Example: "9:45" to "11:00" gives 660 - 585 = 75 minutes, which is formatted below as
        ' "01:15".
        tempDuration = timeTemp2 - timeTemp1

        timeDuration = Format(tempDuration \ 60, "00") & ":" & Format(tempDuration Mod 60, "00")

    End Sub

#End Region

#Region "Prf Time Overflow"

    ''' <summary>
    ''' Wraps hours above 23 back into 0–23 for display by subtracting 24 as often as needed.
    ''' Results go into tempTimeEnd and tempTimeStart, because the parameters are passed by value.
    ''' </summary>
    Public Sub timeOverflow(ByVal timeStart As String, ByVal timeEnd As String)

        Dim counter As Integer = 0

        ' counter -= 1 laesst die Schleife erneut laufen, solange die Stunde noch ueber 23 liegt
        For counter = 0 To 1 Step 1

            Dim time21() As String = Strings.Split(timeEnd, ":")

            ' Each pass re-splits the already-reduced timeEnd. Example: "49:10" becomes "25:10" on
            ' the first pass; the counter drops, so another pass runs and gives "01:10".
            If CInt(time21(0)) > 23 Then 'If tempTimeS > 23:58 Then tempTimeS - 24
                time21(0) = CStr(CInt(time21(0)) - 24)
                If CInt(time21(0)) > 23 Then
                    counter -= 1
                End If
                ' Only single-digit hours receive a leading zero, so "25:30" becomes "01:30". The
                ' minute text is kept as it was.
                If CInt(time21(0)) >= 10 Then ' Einstellige Uhreinheiten vorher mit '0' auffüllen
                    timeEnd = time21(0) & ":" & time21(1)
                    tempTimeEnd = timeEnd
                Else
                    timeEnd = "0" & time21(0) & ":" & time21(1)
                    tempTimeEnd = timeEnd
                End If

            Else
                ' An in-range hour is copied unchanged, so tempTimeEnd is written on every pass.
                tempTimeEnd = timeEnd
            End If

        Next


        ' Same wrapping for the start time, written to tempTimeStart.
        For counter = 0 To 1 Step 1

            Dim time21() As String = Strings.Split(timeStart, ":")

            If CInt(time21(0)) > 23 Then 'If tempTimeS > 23:58 Then tempTimeS - 24
                time21(0) = CStr(CInt(time21(0)) - 24)
                If CInt(time21(0)) > 23 Then
                    counter -= 1
                End If
                If CInt(time21(0)) >= 10 Then ' Einstellige Uhreinheiten vorher mit '0' auffüllen
                    timeStart = time21(0) & ":" & time21(1)
                    tempTimeStart = timeStart
                Else
                    timeStart = "0" & time21(0) & ":" & time21(1)
                    tempTimeStart = timeStart
                End If


            Else
                tempTimeStart = timeStart
            End If

        Next


    End Sub

#End Region
End Class

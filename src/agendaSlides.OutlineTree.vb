' Drives the outline tab of the agenda form. On load it fills TreeView1 either from a sample XML
' file or from custom XML parts stored in the active PowerPoint presentation. The user then
' restructures the two-level chapter and subchapter tree with the buttons. Each tree node's Tag
' holds a string of the form text&&&number: the load routines build it, the selection handler
' reads it back for txtChapter, and indenting uses it to recover the bare text. When chkNumbering
' is on, chapter texts carry a two-character prefix, so each structural edit strips it with
' denumberAllChapterNodes and reapplies it with numberAllChapterNodes.
Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form

    Private Sub agendaSlides_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed


        ' Persists the active tab so the next Load can reopen it; a failure while saving settings
        ' is ignored, so it cannot stop the form from closing.
        Try
            My.Settings.selectedTabPage = TabControl1.SelectedIndex
            My.Settings.Save()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub agendaSlides_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim application As Microsoft.Office.Interop.PowerPoint.Presentation

        Try

            ' Restores the tab saved on close and puts keyboard focus on that tab's tree; only
            ' indices 0 and 1 get a tree selected.
            TabControl1.SelectedIndex = My.Settings.selectedTabPage

            If My.Settings.selectedTabPage = 0 Then
                Me.TreeView1.Select()
            End If

            If My.Settings.selectedTabPage = 1 Then
                Me.TreeView2.Select()
            End If

        Catch ex As Exception

        End Try

        application = Globals.ThisAddIn.Application.ActivePresentation

        Dim myOutlineNamespaceUrn As String = ""
        Dim myAgendaNamespaceUrn As String = ""

        ' The outline source depends on checkOutline and checkPreviousOutline. When neither is
        ' true, the sample file is loaded and btnUpdate is disabled. When only checkOutline is
        ' true, the outline comes from the presentation and btnUpdate is enabled. When
        ' checkPreviousOutline is true, the outline also comes from the presentation, but
        ' btnUpdate stays disabled.
        If Not checkOutline And Not checkPreviousOutline Then
            btnUpdate.Enabled = False
            ' The sample path is the application path, then agendaLibraryPath, a backslash and the
            ' sample file name.
            loadBasisOutline(Globals.ThisAddIn.myHelpers.getApplicationPath & My.Resources.agendaLibraryPath & "\" & My.Resources.outlineSampleFile)
        End If

        If checkOutline And Not checkPreviousOutline Then
            btnUpdate.Enabled = True
            myOutlineNamespaceUrn = My.Settings.outlineNamespaceUrn
            loadUserOutline(myOutlineNamespaceUrn)
        End If

        If checkPreviousOutline Then
            btnUpdate.Enabled = False
            myOutlineNamespaceUrn = My.Settings.outlineNamespaceUrn
            loadUserOutline(myOutlineNamespaceUrn)
        End If

        ' Agenda data follows the same three-way choice, using checkAgenda, checkPreviousAgenda
        ' and btnUpdateAgenda.
        If Not checkAgenda And Not checkPreviousAgenda Then
            btnUpdateAgenda.Enabled = False
            loadBasisAgenda(Globals.ThisAddIn.myHelpers.getApplicationPath & My.Resources.agendaLibraryPath & "\" & My.Resources.agendaSampleFile)
        End If

        If checkAgenda And Not checkPreviousAgenda Then
            btnUpdateAgenda.Enabled = True
            myAgendaNamespaceUrn = My.Settings.agendaNamespaceUrn
            loadUserAgenda(myAgendaNamespaceUrn)
        End If

        If checkPreviousAgenda Then
            btnUpdateAgenda.Enabled = False
            myAgendaNamespaceUrn = My.Settings.agendaNamespaceUrn
            loadUserAgenda(myAgendaNamespaceUrn)
        End If


    End Sub

    ''' <summary>
    ''' Moves focus to the tree on the newly chosen tab so keyboard navigation works on it at once.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click

        If TabControl1.SelectedIndex = 0 Then
            TreeView1.Focus()
        End If

        If TabControl1.SelectedIndex = 1 Then
            TreeView2.Focus()
        End If

    End Sub

    Private Sub loadBasisOutline(ByVal fileName As String)

        Dim level As Integer = 0

        Dim outlineXmlDocument As New Xml.XmlDocument
        Dim outlineXmlNamespaceManager As New Xml.XmlNamespaceManager(outlineXmlDocument.NameTable)

        Try

            outlineXmlDocument.Load(fileName)

            TreeView1.Nodes.Clear()
            ' The qs prefix is bound to the outline namespace URN from settings, so the sample
            ' file must use that same namespace for the queries to match anything.
            outlineXmlNamespaceManager.AddNamespace("qs", My.Settings.outlineNamespaceUrn)

            ' Each flag is converted with CType, so its text must be a value VB can convert to
            ' Boolean, such as true or false.
            Me.chkNumbering.Checked = CType(outlineXmlDocument.SelectSingleNode("*/qs:settings/qs:numberingVisible", outlineXmlNamespaceManager).InnerText, Boolean)
            Me.chkPagesNumber.Checked = CType(outlineXmlDocument.SelectSingleNode("*/qs:settings/qs:pagesNumberVisible", outlineXmlNamespaceManager).InnerText, Boolean)
            Me.chkTopics.Checked = CType(outlineXmlDocument.SelectSingleNode("*/qs:settings/qs:topicsVisible", outlineXmlNamespaceManager).InnerText, Boolean)

            Dim titleNode As Xml.XmlNode = outlineXmlDocument.SelectSingleNode("*/qs:title", outlineXmlNamespaceManager)
            txtTitle.Text = titleNode.InnerText

            Dim xmlNodeList1 As Xml.XmlNodeList = outlineXmlDocument.SelectNodes("*/qs:items/qs:item", outlineXmlNamespaceManager)

            For Each xmlNode1 As Xml.XmlNode In xmlNodeList1

                Dim treeNode1 = TreeView1.Nodes.Add(xmlNode1.SelectSingleNode("qs:chapter", outlineXmlNamespaceManager).InnerText)

                Dim xmlNodeList2 As Xml.XmlNodeList = xmlNode1.SelectNodes("qs:subChapter", outlineXmlNamespaceManager)
                For Each xmlNode2 As Xml.XmlNode In xmlNodeList2

                    treeNode1.Nodes.Add(xmlNode2.InnerText)

                Next

            Next

            TreeView1.ExpandAll()

            ' Numbering runs after the whole tree is built, so the letters A, B and onward follow
            ' the final chapter order.
            If Me.chkNumbering.Checked = True Then
                numberAllChapterNodes()
            End If

            'aggiorna tags con l'indice delle slide
            For Each treeNodeX As TreeNode In TreeView1.Nodes

                writeOutlineNodeTag(treeNodeX)

                For Each treeNodeY As TreeNode In treeNodeX.Nodes

                    writeOutlineNodeTag(treeNodeY)

                Next

            Next

            ' Nodes read from a file have no slide position, so each Tag gets the suffix &&&0
            ' appended.
            For Each treeNode1 As TreeNode In TreeView1.Nodes

                treeNode1.Tag = CStr(treeNode1.Tag) & "&&&" & 0

                For Each treeNode2 As TreeNode In treeNode1.Nodes

                    treeNode2.Tag = CStr(treeNode2.Tag) & "&&&" & 0

                Next

            Next

            Me.TreeView1.Focus()
            Me.TreeView1.ExpandAll()

        Catch ex As Exception

            Try
                ' The error is written through newLogWriter with the method name and stack trace;
                ' a failure of the logger itself is ignored.
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch exLog As Exception
            End Try

        End Try

    End Sub

    Private Sub loadUserOutline(ByVal fileName As String)

        Dim level As Integer = 0


        Dim outlineXmlDocument As New Xml.XmlDocument
        Dim outlineXmlNamespaceManager As New Xml.XmlNamespaceManager(outlineXmlDocument.NameTable)

        Try
            Dim application As Microsoft.Office.Interop.PowerPoint.Presentation
            application = Globals.ThisAddIn.Application.ActivePresentation

            TreeView1.Nodes.Clear()
            Dim myPart As Microsoft.Office.Core.CustomXMLPart
            myPart = application.CustomXMLParts(fileName)
            myPart.NamespaceManager.AddNamespace("qs", fileName)

            Me.chkNumbering.Checked = CType(myPart.SelectSingleNode("*/qs:settings/qs:numberingVisible").Text, Boolean)
            Me.chkPagesNumber.Checked = CType(myPart.SelectSingleNode("*/qs:settings/qs:pagesNumberVisible").Text, Boolean)
            Me.chkTopics.Checked = CType(myPart.SelectSingleNode("*/qs:settings/qs:topicsVisible").Text, Boolean)

            txtTitle.Text = myPart.SelectSingleNode("*/qs:outline").Text

            Dim slidesNodes As Microsoft.Office.Core.CustomXMLNodes = myPart.SelectNodes("*/qs:slides/qs:slide/qs:items/qs:item")

            For Each slideNode As Microsoft.Office.Core.CustomXMLNode In slidesNodes

                Dim treeNode1 = TreeView1.Nodes.Add(slideNode.SelectSingleNode("qs:chapter").Text)

                If Me.chkNumbering.Checked = True Then
                    ' With numbering on, two spaces stand in for the letter prefix, so a later
                    ' call to denumberAllChapterNodes can strip two characters from every chapter.
                    treeNode1.Text = "  " + treeNode1.Text
                End If

                Dim nodes2 As Microsoft.Office.Core.CustomXMLNodes = slideNode.SelectNodes("qs:subChapter")
                For Each xmlNode2 As Microsoft.Office.Core.CustomXMLNode In nodes2

                    treeNode1.Nodes.Add(xmlNode2.Text)

                Next
            Next
            TreeView1.ExpandAll()

            ' Switches myPart to the slide-position part; outlineSlideNodes below is read from
            ' this part, not from the outline part.
            myPart = application.CustomXMLParts(My.Settings.outlineSlidePositionNamespaceUrn)
            myPart.NamespaceManager.AddNamespace("qs", My.Settings.outlineSlidePositionNamespaceUrn)

            'aggiorna tags con l'indice delle slide
            For Each treeNodeX As TreeNode In TreeView1.Nodes

                writeOutlineNodeTag(treeNodeX)
                writeOutlineNodeText(treeNodeX)

                For Each treeNodeY As TreeNode In treeNodeX.Nodes

                    writeOutlineNodeTag(treeNodeY)
                    writeOutlineNodeText(treeNodeY)

                Next

            Next

            Dim outlineSlideNodes As Microsoft.Office.Core.CustomXMLNodes = myPart.SelectNodes("*/qs:outlineSlide")

            Dim arrString As String()

            ' With topics shown and no previous outline, outlineSlideNodes is walked with a
            ' 1-based myIndex, one entry per slide-bearing node. A chapter with subchapters ends
            ' up with 0 and shares its entry with its first subchapter. Example: chapter A has two
            ' subchapters and is followed by a childless chapter B. A takes entry 1 but is reset
            ' to 0, while its first subchapter also takes entry 1. The second subchapter takes
            ' entry 2, and B takes entry 3.
            If Me.chkTopics.Checked Then

                Dim myIndex As Integer = 1

                Me.TreeView1.Focus()
                Me.TreeView1.ExpandAll()

                'definiamo gli indici delle slide capitolo

                For Each treeNode1 As TreeNode In TreeView1.Nodes

                    ' When checkPreviousOutline is true, the positions are not read and each node
                    ' gets 0, but myIndex still advances in the same way.
                    If Not checkPreviousOutline Then
                        treeNode1.Tag = CStr(treeNode1.Tag) & "&&&" & outlineSlideNodes(myIndex).Attributes(1).Text
                    Else
                        treeNode1.Tag = CStr(treeNode1.Tag) & "&&&" & 0
                    End If


                    For Each treeNode2 As TreeNode In treeNode1.Nodes

                        ' The first subchapter reuses the entry just given to its chapter, so only
                        ' later subchapters advance myIndex.
                        If treeNode2.Index = 0 Then
                            arrString = Split(treeNode1.Tag, "&&&")
                            treeNode1.Tag = arrString(0) & "&&&" & 0
                        Else
                            myIndex += 1
                        End If


                        ' The subchapter Tag is rebuilt from its part before &&&, so whatever
                        ' followed that marker is replaced.
                        arrString = Split(treeNode2.Tag, "&&&")
                        If Not checkPreviousOutline Then
                            treeNode2.Tag = arrString(0) & "&&&" & outlineSlideNodes(myIndex).Attributes(1).Text
                        Else
                            treeNode2.Tag = arrString(0) & "&&&" & 0
                        End If


                    Next

                    myIndex += 1

                Next

            Else

                ' Without topics, every node gets position 0, matching loadBasisOutline.
                For Each treeNode1 As TreeNode In TreeView1.Nodes

                    treeNode1.Tag = CStr(treeNode1.Tag) & "&&&" & 0

                    For Each treeNode2 As TreeNode In treeNode1.Nodes

                        treeNode2.Tag = CStr(treeNode2.Tag) & "&&&" & 0

                    Next

                Next

            End If

            TreeView1.Select()
            TreeView1.Focus()

        Catch ex As Exception

            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch exLog As Exception
            End Try

        End Try

    End Sub

    Private Sub numberAllChapterNodes()
        ' Chapters are lettered A to Z in tree order, so the 27th chapter onward gets two
        ' placeholder spaces instead of a label.
        ' When numbering is off, the two-character prefix is removed instead.
        Dim ch As Integer = Asc("A")
        For Each treeNode1 As TreeNode In TreeView1.Nodes

            If treeNode1.Level = 0 Then

                If ch <= Asc("Z") Then

                    If Me.chkNumbering.Checked = True Then
                        treeNode1.Text = Chr(ch) & " " & treeNode1.Text
                    Else
                        treeNode1.Text = treeNode1.Text.Substring(2)
                    End If

                    ch += 1

                ElseIf Me.chkNumbering.Checked = True Then
                    treeNode1.Text = "  " & treeNode1.Text
                Else
                    treeNode1.Text = treeNode1.Text.Substring(2)
                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Removes the first two characters of every chapter text, which undoes either a letter prefix
    ''' or the two-space placeholder. Each chapter text must be at least two characters long, or
    ''' Substring throws.
    ''' </summary>
    Private Sub denumberAllChapterNodes()

        For Each treeNode1 As TreeNode In TreeView1.Nodes

            If treeNode1.Level = 0 Then
                treeNode1.Text = treeNode1.Text.Substring(2)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Shows the bare text stored before &amp;&amp;&amp; in the selected node's Tag and clears the
    ''' highlight on both levels. It then enables each move button only where that button's handler
    ''' has a valid target.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

        Dim arrString As String() = Split(TreeView1.SelectedNode.Tag, "&&&")
        txtChapter.Text = arrString(0)

        For Each treeNode1 As TreeNode In TreeView1.Nodes

            treeNode1.BackColor = Color.Transparent

            For Each treeNode2 As TreeNode In treeNode1.Nodes

                treeNode2.BackColor = Color.Transparent

            Next

        Next

        Try

            'definisce abilitazione dei bottoni di comando
            btnRight.Enabled = (e.Node.Index > 0 And e.Node.Level < 1 And e.Node.Nodes.Count = 0)
            btnLeft.Enabled = (e.Node.Level > 0)
            ' A subchapter can move up while it is not first in its chapter, or when a previous
            ' chapter exists to receive it; a chapter needs a sibling above it. btnDown mirrors
            ' this with NextNode and the last index.
            btnUp.Enabled = (e.Node.Level > 0 AndAlso (Not e.Node.Parent.PrevNode Is Nothing Or e.Node.Index > 0)) Or (e.Node.Level = 0 AndAlso e.Node.Index > 0)
            btnDown.Enabled = (e.Node.Level > 0 AndAlso (Not e.Node.Parent.NextNode Is Nothing Or e.Node.Index < e.Node.Parent.Nodes.Count - 1)) Or (e.Node.Level = 0 AndAlso e.Node.Index < TreeView1.Nodes.Count - 1)

        Catch ex As Exception

            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch exLog As Exception
            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Outdents a subchapter by inserting a clone, with its children and Tag, right after its
    ''' parent among the chapters, then removing the original. A node two levels down is appended to
    ''' its grandparent instead.
    ''' </summary>
    Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click

        Dim oNode As TreeNode = Nothing
        Dim nExpanded As Boolean = False

        Try
            'sposta nodo al livello superiore
            oNode = TreeView1.SelectedNode
            nExpanded = oNode.IsExpanded
            'inserisce il nodo più in alto a quello genitore
            Dim newNode As TreeNode = CType(oNode.Clone, TreeNode)

            If oNode.Parent.Parent Is Nothing Then
                TreeView1.Nodes.Insert(oNode.Parent.Index + 1, newNode)
            Else
                oNode.Parent.Parent.Nodes.Add(newNode)
            End If

            TreeView1.SelectedNode = newNode
            If nExpanded Then
                newNode.Expand()
            End If
            oNode.Remove()

            ' The promoted node had no prefix, so two spaces are added first; every chapter can
            ' then lose two characters and be relabelled in order. Example: outdenting a
            ' subchapter of chapter A gives it the letter B, and the old B becomes C.
            If Me.chkNumbering.Checked = True Then
                newNode.Text = "  " + newNode.Text
                denumberAllChapterNodes()
                numberAllChapterNodes()
            End If


        Catch ex As Exception
            ' On failure, the selection returns to the original node.
            If Not oNode Is Nothing Then
                TreeView1.SelectedNode = oNode
            End If

            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch exLog As Exception
            End Try

        Finally
            TreeView1.Focus()
        End Try

    End Sub

    ''' <summary>
    ''' Indents a chapter under the chapter above it by appending a clone to that chapter's children
    ''' and removing the original.
    ''' </summary>
    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click

        Dim oNode As TreeNode = Nothing
        Dim nExpanded As Boolean = False
        Dim arrString As String()

        Try
            'sposta nodo al nodo sottostante coerente di livello
            oNode = TreeView1.SelectedNode
            If Not oNode Is Nothing AndAlso oNode.Level < 1 Then
                nExpanded = oNode.IsExpanded
                Dim newNode As TreeNode = CType(oNode.Clone, TreeNode)
                oNode.PrevNode.Nodes.Add(newNode)
                oNode.Remove()

                ' The indented node no longer needs a letter, so its text is reset to the bare
                ' part of its Tag before the remaining chapters are stripped and relabelled.
                If Me.chkNumbering.Checked = True Then
                    arrString = Split(newNode.Tag, "&&&")
                    newNode.Text = arrString(0)
                    denumberAllChapterNodes()
                    numberAllChapterNodes()
                End If

                newNode.Parent.Expand()
                TreeView1.SelectedNode = newNode
                If nExpanded Then
                    newNode.Expand()
                End If
            End If

        Catch ex As Exception
            If Not oNode Is Nothing Then
                TreeView1.SelectedNode = oNode
            End If

            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch exLog As Exception
            End Try

        Finally
            TreeView1.Focus()
        End Try

    End Sub

    Private Sub btnNewNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewNode.Click

        ' An empty tree gets one chapter with the default title and position 0. Otherwise a new
        ' node is inserted right after the selected one: a chapter after a chapter, or a sibling
        ' subchapter after a node at level 1 or 2.
        If TreeView1.Nodes.Count = 0 Then

            Try

                TreeView1.Nodes.Add(My.Resources.outlineChapterTitle)
                TreeView1.Nodes(0).Tag = My.Resources.outlineChapterTitle & "&&&" & 0
                writeOutlineNodeText(TreeView1.Nodes(0))
                TreeView1.Focus()

            Catch ex As Exception

            End Try

        Else

            Dim oNode As TreeNode = Nothing
            Dim newNodeIndex As Integer

            Try
                oNode = TreeView1.SelectedNode
                'determina indice del nodo selezionato per inserire il nuovo nodo con indice successivo
                newNodeIndex = oNode.Index

                'determina il livello del nuovo nodo
                If oNode.Level = 0 Then
                    Dim sNode As New TreeNode(My.Resources.outlineChapterTitle)
                    TreeView1.Nodes.Insert(newNodeIndex + 1, sNode)
                    TreeView1.Nodes(newNodeIndex + 1).Tag = My.Resources.outlineChapterTitle & "&&&" & 0
                    writeOutlineNodeText(TreeView1.Nodes(newNodeIndex + 1))
                    TreeView1.SelectedNode = sNode

                ElseIf oNode.Level < 3 Then
                    Dim sNode As New TreeNode(My.Resources.outlineSubChapterTitle)
                    oNode.Parent.Nodes.Insert(newNodeIndex + 1, sNode)
                    oNode.Parent.Nodes(newNodeIndex + 1).Tag = My.Resources.outlineSubChapterTitle & "&&&" & 0
                    writeOutlineNodeText(oNode.Parent.Nodes(newNodeIndex + 1))
                    TreeView1.SelectedNode = sNode

                End If

            Catch ex As Exception

                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
                Catch exLog As Exception
                End Try

            Finally

                TreeView1.Focus()

            End Try

        End If


    End Sub

    ''' <summary>
    ''' Moves the selected node up by inserting a clone one place earlier and then removing the
    ''' original. Example: in X, Y, Z with Y at index 1, the clone goes to index 0, giving Y', X, Y,
    ''' Z; removing Y leaves Y', X, Z. A first subchapter has no earlier sibling, so it is appended
    ''' to the end of the previous chapter instead.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click

        Dim oNode As TreeNode = Nothing

        Try

            'sposta nodo al nodo sopra
            oNode = TreeView1.SelectedNode

            Dim nExpanded As Boolean = oNode.IsExpanded

            Dim oIndex As Integer = oNode.Index
            Dim newNode As TreeNode = CType(oNode.Clone, TreeNode)
            If oIndex > 0 Then

                If oNode.Level = 0 Then
                    TreeView1.Nodes.Insert(oIndex - 1, newNode)
                Else
                    oNode.Parent.Nodes.Insert(oIndex - 1, newNode)
                End If

            Else
                oNode.Parent.PrevNode.Nodes.Add(newNode)
            End If

            oNode.Remove()

            ' Relabels the chapters so their letters match the new order.
            If Me.chkNumbering.Checked = True Then
                denumberAllChapterNodes()
                numberAllChapterNodes()
            End If

            ' Restores the expanded state that was read from the original node before the move.
            If nExpanded Then
                newNode.Expand()
            End If

            TreeView1.SelectedNode = newNode

        Catch ex As Exception

            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch exLog As Exception
            End Try

        Finally
            TreeView1.Focus()
        End Try


    End Sub

End Class

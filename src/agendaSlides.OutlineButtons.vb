' Handles the agenda dialog buttons that move and delete outline entries in TreeView1, save the
' outline to an XML file, load one, and rebuild the agenda slides. Level 0 nodes are chapters and
' level 1 nodes are subchapters; after each change to the tree, numbering is stripped and
' reapplied when chkNumbering is checked. Saving and loading remember the last folder in
' My.Settings.agendaDirectory, and the saved XML uses the namespace in
' My.Settings.outlineNamespaceUrn. Creating the outline first deletes the slides listed in the
' presentation's custom XML part with that namespace, then builds new ones. Errors are logged
' through the add-in's log writer, and the logging call sits in its own Try so that a failure
' while logging is dropped.
Imports Microsoft.Office.Interop
Imports msoPP = Microsoft.Office.Interop.PowerPoint


Partial Public Class agendaSlides
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the selected node one place down by inserting a clone and then removing the original,
    ''' so that the clone takes its place and keeps its children.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click

        Dim oNode As TreeNode = Nothing
        Try
            oNode = Me.TreeView1.SelectedNode
            ' Expansion state is read before the move so it can be restored on the clone
            ' afterwards.
            Dim nodeExpanded As Boolean = oNode.IsExpanded
            Dim position As Integer = oNode.Index
            Dim nodeClone As TreeNode = CType(oNode.Clone, TreeNode)

            If oNode.Level = 0 Then
                ' selected node is a chapter
                If position < TreeView1.Nodes.Count - 1 Then
                    ' The original still sits at position, so inserting at position + 2 puts the
                    ' clone after the next sibling. For example, with chapters A, B, C and A
                    ' selected, the list becomes A, B, A', C, and after oNode.Remove it is B, A',
                    ' C.
                    TreeView1.Nodes.Insert(position + 2, nodeClone)
                Else
                    ' selected node is already the last, do nothing
                    Return
                End If
            Else
                ' selected node is a subchapter
                If position < oNode.Parent.Nodes.Count - 1 Then
                    oNode.Parent.Nodes.Insert(position + 2, nodeClone)
                Else
                    ' A subchapter that is already last in its chapter becomes the first
                    ' subchapter of the following chapter.
                    oNode.Parent.NextNode.Nodes.Insert(0, nodeClone)
                End If
            End If
            ' The original is removed only after the clone is in place; removing it first would
            ' shift the indexes used above.
            oNode.Remove()
            If chkNumbering.Checked Then
                ' Numbers are stripped before renumbering so a moved node does not end up with two
                ' numbers.
                denumberAllChapterNodes()
                numberAllChapterNodes()
            End If
            ' The selection moves to the clone so that repeated clicks keep moving the same entry.
            Me.TreeView1.SelectedNode = nodeClone
            If nodeExpanded Then
                nodeClone.Expand()
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch
            End Try
        Finally
            Me.TreeView1.Focus()
        End Try

    End Sub

    Private Sub btnDeleteNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteNode.Click
        Try
            ' With no selected node this line throws, and the Catch only logs it.
            Me.TreeView1.SelectedNode.Remove()
            If chkNumbering.Checked Then
                denumberAllChapterNodes()
                numberAllChapterNodes()
            End If
            Me.TreeView1.Focus()
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch

            End Try
        End Try

    End Sub

    Private Sub btnSaveOutline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveOutline.Click

        Try

            Dim memoryPath As String = My.Settings.agendaDirectory
            ' An empty setting falls back to the user's Documents folder.
            If memoryPath = "" Then
                memoryPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            End If

            SaveFileDialog1.Filter = "Agenda (*.outline)|*.outline"
            SaveFileDialog1.InitialDirectory = memoryPath
            ' The name is cleared before the dialog opens, so an empty name afterwards means the
            ' user cancelled.
            SaveFileDialog1.FileName = ""

            SaveFileDialog1.ShowDialog()

            If SaveFileDialog1.FileName > "" Then
                ' The chosen folder is stored for the next save or load dialog.
                My.Settings.agendaDirectory = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
                My.Settings.Save()
                saveOutline(SaveFileDialog1.FileName)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.ProductName)
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch

            End Try
        Finally
            Me.TreeView1.Focus()
        End Try


    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree as XML: the root holds settings, title and items elements, and each
    ''' item holds one chapter element followed by its subChapter elements as siblings rather than
    ''' nested. Every element uses the qs prefix in the configured namespace.
    ''' </summary>
    Private Sub saveOutline(ByVal fileName As String)

        Try

            Dim documentXML As New Xml.XmlDocument
            ' This processing instruction becomes the XML declaration at the top of the file.
            documentXML.AppendChild(documentXML.CreateProcessingInstruction("xml", "version='1.0'"))

            Dim namespaceURN As String = My.Settings.outlineNamespaceUrn

            documentXML.AppendChild(documentXML.CreateNode(Xml.XmlNodeType.Element, "qs", "outline", namespaceURN))

            Dim nodeSettings As Xml.XmlNode = documentXML.CreateNode(Xml.XmlNodeType.Element, "qs", "settings", namespaceURN)
            documentXML.DocumentElement.AppendChild(nodeSettings)

            Dim nodeNumbering As Xml.XmlNode = documentXML.CreateNode(Xml.XmlNodeType.Element, "qs", "numberingVisible", namespaceURN)
            ' The Boolean is turned into the text True or False by implicit conversion.
            nodeNumbering.InnerText = chkNumbering.Checked
            nodeSettings.AppendChild(nodeNumbering)

            Dim nodeSlideNumbers As Xml.XmlNode = documentXML.CreateNode(Xml.XmlNodeType.Element, "qs", "pagesNumberVisible", namespaceURN)
            nodeSlideNumbers.InnerText = chkPagesNumber.Checked
            nodeSettings.AppendChild(nodeSlideNumbers)

            Dim nodeTopics As Xml.XmlNode = documentXML.CreateNode(Xml.XmlNodeType.Element, "qs", "topicsVisible", namespaceURN)
            nodeTopics.InnerText = chkTopics.Checked
            nodeSettings.AppendChild(nodeTopics)

            Dim nodeTitle As Xml.XmlNode = documentXML.CreateNode(Xml.XmlNodeType.Element, "qs", "title", namespaceURN)
            nodeTitle.InnerText = txtTitle.Text
            documentXML.DocumentElement.AppendChild(nodeTitle)

            Dim nodeItems As Xml.XmlNode = documentXML.CreateNode(Xml.XmlNodeType.Element, "qs", "items", namespaceURN)
            documentXML.DocumentElement.AppendChild(nodeItems)

            For Each myTreeNode As TreeNode In TreeView1.Nodes

                ' variables for accessing node properties
                Dim strTxtArray(), value As String

                Dim nodeParent As Xml.XmlNode = documentXML.CreateNode(Xml.XmlNodeType.Element, "qs", "item", namespaceURN)
                nodeItems.AppendChild(nodeParent)

                ' Only the part of the Tag before the first "&&&" is saved, so anything after that
                ' separator is not written to the file.
                strTxtArray = Split(myTreeNode.Tag, "&&&")
                value = strTxtArray(0)

                Dim nodeChapter As Xml.XmlNode = documentXML.CreateNode(Xml.XmlNodeType.Element, "qs", "chapter", namespaceURN)
                nodeChapter.InnerText = value
                nodeParent.AppendChild(nodeChapter)

                For Each childTreeNode As TreeNode In myTreeNode.Nodes

                    strTxtArray = Split(childTreeNode.Tag, "&&&")
                    value = strTxtArray(0)

                    Dim nodeSecondStep As Xml.XmlNode = documentXML.CreateNode(Xml.XmlNodeType.Element, "qs", "subChapter", namespaceURN)
                    nodeSecondStep.InnerText = value
                    nodeParent.AppendChild(nodeSecondStep)

                Next

            Next

            ' The file is written only after the whole document has been built, so an exception
            ' during building leaves no file.
            documentXML.Save(fileName)

        Catch ex As Exception

            ' Failures here are shown to the user and logged.
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.ProductName)
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch

            End Try

        End Try

    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click

        Try
            Dim memoryPath As String = My.Settings.agendaDirectory
            If memoryPath = "" Then
                memoryPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            End If
            OpenFileDialog1.Filter = "Agenda (*.outline)|*.outline"
            OpenFileDialog1.InitialDirectory = memoryPath
            OpenFileDialog1.Multiselect = False
            ' The name is cleared so that an empty name after ShowDialog means the dialog was
            ' cancelled.
            OpenFileDialog1.FileName = ""

            OpenFileDialog1.ShowDialog()

            Dim fileName As String = OpenFileDialog1.FileName
            If fileName > "" Then
                loadBasisOutline(fileName)
                ' Disabled after a load; loadBasisOutline fills the form from the file.
                Me.btnUpdate.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.ProductName)
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch

            End Try
        Finally
            Me.TreeView1.Focus()
        End Try

    End Sub

    ''' <summary>
    ''' Cancel and Close share this handler and both just close the form.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click, btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnCreateOutline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateOutline.Click
        ' Any error is shown and logged, and the dialog closes whether or not the slides were rebuilt.
        Try
            ' searchOutline has no Try of its own, so any exception in it skips
            ' createOutlineSlides and is shown by the Catch below.
            searchOutline()
            createOutlineSlides()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.ProductName)
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch

            End Try
        Finally
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Finds the presentation's custom XML parts whose namespace matches the outline namespace and
    ''' deletes each agenda slide they list.
    ''' </summary>
    Private Sub searchOutline()

        Dim myNodeList As Microsoft.Office.Core.CustomXMLNodes

        Dim myPresentation As PowerPoint.Presentation = Globals.ThisAddIn.Application.ActivePresentation

        Dim myPart As Microsoft.Office.Core.CustomXMLPart
        Dim myNode As Microsoft.Office.Core.CustomXMLNode

        For Each myPart In myPresentation.CustomXMLParts
            If myPart.NamespaceURI = My.Settings.outlineNamespaceUrn Then
                myPart = myPresentation.CustomXMLParts(My.Settings.outlineNamespaceUrn)
                ' The qs prefix has to be registered before the XPath below can use it.
                myPart.NamespaceManager.AddNamespace("qs", My.Settings.outlineNamespaceUrn)
                ' Selects slide entries under a slides element that is a child of the root
                ' element.
                myNodeList = myPart.SelectNodes("*/qs:slides/qs:slide")
                For Each myNode In myNodeList
                    ' The attribute text is converted to Integer; text that is not numeric throws
                    ' and ends the loop.
                    deleteAgendaSlide(CType(myNode.Attributes(1).Text, Integer))
                Next
            End If
        Next

    End Sub


End Class

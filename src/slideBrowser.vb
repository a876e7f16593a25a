' Builds the add-in's slide browser dialog from three XML sources. The first is a library file
' under the application path. The second is an optional corporate file under the common
' application data folder. The third is a personal file under My Documents, which the constructor
' creates as an empty skeleton when it is absent. mergeXmlDocs reloads the library file into
' xmlDocSlides and inserts the culture element of the personal and corporate documents into it, so
' every query that starts with queryStart sees all sources. The tree, keyword search and thumbnail
' panel read only the merged document. The personal tab edits xmlDocMySlides through a typed
' DataTable, saves it to disk and then re-merges. Each thumbnail carries
' "presentationName###slideNumber" in its Tag, and insertSlide splits that tag to copy the slide
' into the active presentation.
Imports System.Xml
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

''' <summary>
''' Dialog with two tabs. The AlsaLin tab browses the merged library, corporate and my-slides XML
''' by tree or keyword search and inserts slides. The MySlides tab captures the current slide into
''' the personal collection and edits or deletes it there.
''' </summary>
Public Class slideBrowser
    '
    'variables
    Dim xmlDocSlides As New XmlDocument
    ''' <summary>
    ''' The personal collection. It is the only XML document this class writes back to disk. Every
    ''' change made on the MySlides tab lands here first and reaches the tree only through the next
    ''' mergeXmlDocs call.
    ''' </summary>
    Dim xmlDocMySlides As New XmlDocument
    ''' <summary>
    ''' Filled only when the corporate file exists; isPresentCorporateXml records that, so
    ''' mergeXmlDocs skips the import when the file was absent.
    ''' </summary>
    Dim xmlDocCorporateSlides As New XmlDocument
    Dim isPresentCorporateXml As Boolean = False
    ''' <summary>
    ''' The "qs" prefix is registered in the constructor, and every XPath in the class depends on
    ''' it, including the queries run against xmlDocMySlides and xmlDocCorporateSlides.
    ''' </summary>
    Dim nspmgr As New XmlNamespaceManager(xmlDocSlides.NameTable)
    Dim queryStart As String
    Dim legacyCultureName As String
    ''' <summary>
    ''' First '#'-separated field of the decrypted value; only the literal "full" unlocks clicking
    ''' any thumbnail, all other values restrict selection to the first one.
    ''' </summary>
    Dim version As String
    ''' <summary>
    ''' Declared WithEvents so the DoubleClick handler follows whichever thumbnail is currently
    ''' assigned here; assigning a new PictureBox moves the handler with it.
    ''' </summary>
    Private WithEvents selectedPicture As PictureBox
    ''' <summary>
    ''' A single dark frame reused for every selection; it is re-added to the panel after each
    ''' rebuild and only repositioned by clickOnPicture.
    ''' </summary>
    Dim picFrame As New PictureBox

    Const nameSpaceUri As String = "urn:pelviVio:alsaLin:basic:slides"

    ''' <summary>
    ''' Declared WithEvents so deleting a row in the bound table runs tb_RowDeleting, which removes
    ''' the slide, thumbnail and XML node on disk before the row disappears.
    ''' </summary>
    Private WithEvents tb As tempDS.slidesDataTable

    ''' <summary>
    ''' Order matters: queryStart and the namespace must exist before any query, the personal file
    ''' must be loaded or created before the merge, and the merge must finish before the Load event
    ''' builds the tree from xmlDocSlides.
    ''' </summary>
    Public Sub New(ByVal position As Integer)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Try

            ' Split returns the whole string as element 0 when it contains no '#', so version then
            ' equals the entire decrypted value.
            Dim decryptString As String = Globals.ThisAddIn.myHelpers.getDecryptedValue
            version = Split(decryptString, "#")(0)
            legacyCultureName = Globals.ThisAddIn.legacyTemplateCulture.TwoLetterISOLanguageName

            queryStart = "*//qs:" & legacyCultureName
            nspmgr.AddNamespace("qs", nameSpaceUri)

            'prüfen, ob Benutzer-Xml-Datei vorhanden
            Dim myDiFo As IO.FileInfo = New IO.FileInfo(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + My.Resources.Resources.myAlsaLinFolder + "\" + My.Resources.Resources.mySlidesFolder + "\" + My.Resources.Resources.mySlidesXMLDoc)
            ' The new file gets the shape slideLibrary / culture / {categories/category,
            ' subCategories, slides}. btnTakeUp, cboSubCategories_LostFocus and mergeXmlDocs all
            ' rely on that shape.
            If Not myDiFo.Exists Then

                ' The processing instruction is appended before the root, so the root element
                ' becomes the document's last child, the same layout mergeXmlDocs expects of the
                ' library file.
                Dim procInstr As XmlProcessingInstruction = xmlDocMySlides.CreateProcessingInstruction("xml", "version='1.0'")
                xmlDocMySlides.AppendChild(procInstr)

                Dim root As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:slideLibrary", nameSpaceUri)

                Dim cultureNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:" & legacyCultureName, nameSpaceUri)

                Dim categoriesNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:categories", nameSpaceUri)
                Dim categoryNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:category", nameSpaceUri)

                Dim captionNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:caption", nameSpaceUri)
                captionNode.InnerText = My.Resources.Resources.mySlidesCategoryCaption

                Dim descriptionNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:description", nameSpaceUri)
                descriptionNode.InnerText = My.Resources.Resources.mySlidesCategoryDescription

                Dim samplePictureNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:samplePicture", nameSpaceUri)
                samplePictureNode.InnerText = My.Resources.Resources.mySlidesSamplePicture

                categoryNode.AppendChild(captionNode)
                categoryNode.AppendChild(descriptionNode)
                categoryNode.AppendChild(samplePictureNode)

                categoriesNode.AppendChild(categoryNode)

                cultureNode.AppendChild(categoriesNode)

                Dim subNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:subCategories", nameSpaceUri)
                cultureNode.AppendChild(subNode)

                Dim slidesNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:slides", nameSpaceUri)
                cultureNode.AppendChild(slidesNode)

                root.AppendChild(cultureNode)
                xmlDocMySlides.AppendChild(root)
                ' Saving immediately means later sessions take the Else branch and load this file
                ' instead of rebuilding it.
                xmlDocMySlides.Save(myDiFo.FullName)
            Else
                xmlDocMySlides.Load(myDiFo.FullName)
                ' A one-time migration is gated by a user setting. The personal category's caption
                ' is renamed, and then each subCategory's category reference is renamed the same
                ' way. The references must change together with the caption, or the Load query
                ' that groups subcategories under categories would orphan them.
                If My.Settings.updateMySlidesXml Then
                    Try
                        ' If this node is missing, reading InnerText throws. The empty Catch then
                        ' skips the save and leaves the setting True, so the migration is
                        ' attempted again on the next open.
                        Dim mySlidesCaptionNode As XmlNode = xmlDocMySlides.SelectSingleNode(queryStart & "/*/qs:category/qs:caption", nspmgr)
                        If mySlidesCaptionNode.InnerText = My.Resources.Resources.oldMySlidesCategoryCaption Then
                            mySlidesCaptionNode.InnerText = My.Resources.Resources.mySlidesCategoryCaption
                        End If

                        Dim subCategoryNodes As XmlNodeList = xmlDocMySlides.SelectNodes(queryStart & "/qs:subCategories/qs:subCategory", nspmgr)
                        For Each subCategoryNode As XmlNode In subCategoryNodes
                            ' A subCategory without a category child is left unchanged rather than
                            ' failing the whole loop.
                            Dim categoryNode As XmlNode = subCategoryNode.SelectSingleNode("qs:category", nspmgr)
                            If categoryNode IsNot Nothing AndAlso categoryNode.InnerText = My.Resources.Resources.oldMySlidesCategoryCaption Then
                                categoryNode.InnerText = My.Resources.Resources.mySlidesCategoryCaption
                            End If
                        Next

                        'saving updates
                        xmlDocMySlides.Save(myDiFo.FullName)
                        ' The flag is cleared only after the save succeeds, so an interrupted
                        ' migration is retried.
                        My.Settings.updateMySlidesXml = False
                    Catch ex As Exception
                    End Try
                End If
            End If

            'Corporate xml laden, falls vorhanden
            Dim corporateFolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
            ' The corporate file lives under the machine-wide application data folder. Thumbnail
            ' and presentation paths that contain the corporate folder name are later resolved
            ' against this same root.
            Dim CorporateDiFo As IO.FileInfo = New IO.FileInfo(corporateFolder & "\" + My.Resources.Resources.corporateAlsaLinFolder + "\" + My.Resources.Resources.corporateSlidesFolder + "\" + My.Resources.Resources.corporateSlidesXmlDoc)
            If CorporateDiFo.Exists Then
                xmlDocCorporateSlides.Load(CorporateDiFo.FullName)
                isPresentCorporateXml = True
            End If

            ' Reads only xmlDocMySlides, so it can fill the combo box and list before the merge
            ' has happened.
            actualizeCboAndLst()


        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch exc As Exception
            End Try
        End Try

        Try
            ' Rebuilds xmlDocSlides from the library file plus the imported sections; the tree in
            ' the Load event is built from its result.
            mergeXmlDocs(isPresentCorporateXml)
            ' The thumbnail panel and the category picture share one position, and only one of
            ' them is shown at a time. Both start hidden until a tree node is selected.
            panelSlides.Left = pictureCategory.Left
            panelSlides.Visible = False
            pictureCategory.Visible = False
            btnInsertSlide.Enabled = False
        Catch exFileNotFound As System.IO.FileNotFoundException
            MsgBox(My.Resources.msgXmlSlideDefinitionsNotFound, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, My.Application.Info.ProductName)
            Me.Dispose()
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch exc As Exception
            End Try

            MsgBox(My.Resources.msgGeneralError, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, My.Application.Info.ProductName)
            Me.Dispose()
        End Try
    End Sub

    '****************************************************************Basic Functions
    Private Sub slideBrowser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Restores what slideBrowser_FormClosed stored: location here, then search text,
            ' selected node and active tab below.
            Me.Location = My.Settings.slideBrowserLocation

            'building the treeview
            TreeView1.Nodes.Clear()
            ' Each category caption becomes a root node. Its subcategories are the subCategory
            ' elements whose qs:category text equals that caption. Because the merged document
            ' holds several culture sections, a category that appears in more than one source
            ' lists the subcategories from all of them.
            Dim catNodes As XmlNodeList = xmlDocSlides.SelectNodes(queryStart & "/*/qs:category", nspmgr)
            For Each catNode As XmlNode In catNodes
                Dim catTreeNode As TreeNode = TreeView1.Nodes.Add(catNode.SelectSingleNode("qs:caption", nspmgr).InnerText)
                ' The Tag string selects the branch in TreeView1_AfterSelect; any other value
                ' leaves the panel empty.
                catTreeNode.Tag = "category"
                Dim subCatNodes As XmlNodeList = xmlDocSlides.SelectNodes(queryStart & "/qs:subCategories/qs:subCategory[qs:category=" & addObjectToMyObjects.toXPathLiteral(catTreeNode.Text) & "]", nspmgr)
                For Each subCatNode As XmlNode In subCatNodes
                    Dim subCatTreeNode As TreeNode = catTreeNode.Nodes.Add(subCatNode.SelectSingleNode("qs:caption", nspmgr).InnerText)
                    subCatTreeNode.Tag = "subCategory"
                Next
            Next
            TreeView1.ExpandAll()

            'finding the selectedNode
            'First searching the top level nodes, then their sub nodes
            'If nothing found selecting first tree node
            txtSearch.Text = My.Settings.slideSearchString
            ' For strings, "> ''" is true exactly when the text is non-empty, so a restored empty
            ' search keeps the button disabled.
            btnSearch.Enabled = txtSearch.Text > ""

            ' The stored FullPath is matched first against root nodes and then one level down, for
            ' example "Category\Sub" with the default separator. If neither level matches, or
            ' nothing was stored, the first node is selected. Either way AfterSelect fires and
            ' fills the panel.
            If My.Settings.selectedNode Is Nothing Then
                TreeView1.SelectedNode = TreeView1.Nodes(0)
            Else
                Dim selTreeNode As TreeNode = Nothing
                For Each tNode As TreeNode In TreeView1.Nodes
                    If tNode.FullPath = My.Settings.selectedNode Then
                        selTreeNode = tNode
                        Exit For
                    End If
                Next
                If selTreeNode Is Nothing Then
                    ' Deeper levels are never searched, because the tree is built only two levels
                    ' deep.
                    For i As Integer = 0 To TreeView1.Nodes.Count - 1
                        For Each tNode As TreeNode In TreeView1.Nodes(i).Nodes
                            If tNode.FullPath = My.Settings.selectedNode Then
                                selTreeNode = tNode
                                Exit For
                            End If
                        Next
                        If Not selTreeNode Is Nothing Then Exit For
                    Next
                End If
                If selTreeNode Is Nothing Then
                    TreeView1.SelectedNode = TreeView1.Nodes(0)
                Else
                    TreeView1.SelectedNode = selTreeNode
                End If
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch exc As Exception
            End Try
        End Try

        Try
            ' An out-of-range stored index throws, and the exception is ignored so the tab keeps
            ' its default.
            TabControl1.SelectedIndex = My.Settings.slideBrowserActivePage
        Catch ex As Exception
        End Try

        Try
            'MySlides-Tab actualisieren
            Dim mySlides As XmlNodeList = xmlDocMySlides.SelectNodes("*//qs:slide", nspmgr)
            ' Assigning tb attaches the RowDeleting and RowDeleted handlers to the table that the
            ' binding source shows.
            tb = TempDS.slides
            For Each mySlide As XmlNode In mySlides
                Dim row As TempDS.slidesRow = TempDS.slides.Rows.Add()
                ' Copies the first six children by position into columns 0 to 5. This depends on
                ' the element order btnTakeUp writes: presentationName, slideTitle, subCategory,
                ' slideNumber, thumbNail, keywords1. A slide with fewer children throws, and the
                ' outer Try stops filling at that point.
                For i As Integer = 0 To 5
                    row(i) = mySlide.ChildNodes.Item(i).InnerText
                Next
            Next
            ' Marks the loaded rows as unchanged, so later edits and deletions are the only
            ' pending changes in the table.
            tb.AcceptChanges()
            If tb.Rows.Count > 0 Then
                SlidesBindingSource.Position = 0
                Dim indexedRow As TempDS.slidesRow = tb.Rows(0)
                Dim imageLocation As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                ' The stored thumbnail path is relative to My Documents, matching what btnTakeUp
                ' writes.
                imageLocation = imageLocation + "\" + indexedRow.thumbNail
                picSlideCollection.ImageLocation = imageLocation
            End If

            ' Position is -1 when the filtered view is empty, which disables delete and save.
            BindingNavigatorDeleteItem.Enabled = SlidesBindingSource.Position >= 0
            BindingNavigatorSaveItem.Enabled = SlidesBindingSource.Position >= 0
        Catch ex As Exception
        End Try
    End Sub

    Private Sub slideBrowser_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Each value is saved in turn. If no tree node is selected, reading FullPath throws,
            ' and the search string that follows is not stored.
            My.Settings.slideBrowserLocation = Me.Location
            My.Settings.slideBrowserActivePage = TabControl1.SelectedIndex
            My.Settings.selectedNode = TreeView1.SelectedNode.FullPath
            My.Settings.slideSearchString = txtSearch.Text
        Catch ex As Exception
        End Try
    End Sub

    Private Sub slideBrowser_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Resets any wait cursor left after a long operation once the form repaints.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    '****************************************************************AlsaLin-Tab
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Rebuilds the right-hand side for the chosen node. A category shows its description and
        ' sample picture. A subcategory shows a three-column grid of slide thumbnails and
        ' preselects the first one.
        Dim selectedTreeNode As TreeNode
        Dim foundXmlNode As XmlNode
        Dim fileLocation As String
        Dim imageLocation As String

        Try
            selectedTreeNode = TryCast(sender, TreeView).SelectedNode
            fileLocation = Globals.ThisAddIn.myHelpers.getApplicationPath + My.Resources.Resources.slideLibraryPath

            Me.Cursor = Cursors.WaitCursor

            ' Everything is hidden and the insert button disabled before branching, so a node that
            ' matches nothing leaves an empty, non-insertable panel.
            pictureCategory.Visible = False
            panelSlides.Visible = False
            btnInsertSlide.Enabled = False
            Select Case selectedTreeNode.Tag.ToString
                Case "category"
                    ' SelectSingleNode returns the first match in document order. Because
                    ' mergeXmlDocs puts the personal section first and the corporate section
                    ' second, a caption defined in several sources resolves to the personal, then
                    ' corporate, then library version.
                    foundXmlNode = xmlDocSlides.SelectSingleNode(queryStart & "/qs:categories/qs:category[qs:caption=" & addObjectToMyObjects.toXPathLiteral(selectedTreeNode.Text) & "]", nspmgr)
                    If Not foundXmlNode Is Nothing Then
                        lblDescription.Text = foundXmlNode.SelectSingleNode("qs:description", nspmgr).InnerText
                        imageLocation = foundXmlNode.SelectSingleNode("qs:samplePicture", nspmgr).InnerText
                        If imageLocation <> String.Empty Then
                            ' Paths that contain the corporate folder name are files under common
                            ' application data. Any other value names an embedded thumbnail
                            ' resource and is looked up with the UI culture.
                            If imageLocation.ToUpper.Contains(My.Resources.Resources.corporateSlidesFolder.ToUpper) Then
                                Dim corporateFolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
                                pictureCategory.BackgroundImage = System.Drawing.Image.FromFile(corporateFolder & "\" & imageLocation)
                                pictureCategory.BackgroundImageLayout = ImageLayout.Center
                                pictureCategory.Visible = True
                            Else
                                ' Uses the text before the first dot as the resource key, so
                                ' "sample.png" becomes "sample".
                                imageLocation = imageLocation.Split(".")(0)
                                pictureCategory.BackgroundImage = My.Resources.slideThumbNails.ResourceManager.GetObject(imageLocation, Globals.ThisAddIn.uiCulture)
                                pictureCategory.BackgroundImageLayout = ImageLayout.Center
                                pictureCategory.Visible = True
                            End If
                        Else
                            ' The other branches set BackgroundImage, so clearing Image here
                            ' leaves any earlier background in place, but the picture box stays
                            ' hidden.
                            pictureCategory.Image = Nothing
                        End If
                    End If
                Case "subCategory"
                    ' No Nothing check here; an unmatched caption throws, is logged, and leaves
                    ' the panel hidden.
                    foundXmlNode = xmlDocSlides.SelectSingleNode(queryStart & "/qs:subCategories/qs:subCategory[qs:caption=" & addObjectToMyObjects.toXPathLiteral(selectedTreeNode.Text) & "]", nspmgr)
                    lblDescription.Text = foundXmlNode.SelectSingleNode("qs:description", nspmgr).InnerText
                    Dim slideNodes As XmlNodeList = xmlDocSlides.SelectNodes(queryStart & "/qs:slides/qs:slide[qs:subCategory=" & addObjectToMyObjects.toXPathLiteral(selectedTreeNode.Text) & "]", nspmgr)
                    Dim i As Integer = 0
                    'löschen des panels
                    panelSlides.Controls.Clear()
                    ' Thumbnails are created in document order, so slides from the personal
                    ' section appear before corporate and library slides of the same subcategory.
                    For Each slideNode As XmlNode In slideNodes
                        Dim pic As New PictureBox
                        pic.Name = "pic" & i
                        ' The "###" separator lets insertSlide split on its last occurrence, so a
                        ' presentation path can still contain other characters.
                        pic.Tag = slideNode.SelectSingleNode("qs:presentationName", nspmgr).InnerText & "###" & slideNode.SelectSingleNode("qs:slideNumber", nspmgr).InnerText
                        pic.Height = 120
                        pic.Width = 160
                        ' Three per row with a 130 by 170 pitch. For example, i = 4 gives row 4 \
                        ' 3 = 1 and column 4 - 3 = 1, so Top = 140 and Left = 180.
                        pic.Top = 10 + 130 * (i \ 3)
                        pic.Left = 10 + 170 * (i - 3 * (i \ 3))
                        pic.SizeMode = PictureBoxSizeMode.StretchImage
                        pic.BorderStyle = BorderStyle.None
                        ' There are three thumbnail sources. Paths with the corporate folder name
                        ' come from common application data, paths with the personal folder name
                        ' come from My Documents, and any other value names an embedded resource
                        ' keyed by the text before the first dot.
                        imageLocation = slideNode.SelectSingleNode("qs:thumbNail", nspmgr).InnerText
                        If imageLocation.ToUpper.Contains(My.Resources.Resources.corporateSlidesFolder.ToUpper) Then
                            Dim corporateFolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
                            pic.ImageLocation = corporateFolder & "\" & slideNode.SelectSingleNode("qs:thumbNail", nspmgr).InnerText

                        ElseIf imageLocation.ToUpper.Contains(My.Resources.Resources.mySlidesFolder.ToUpper) Then
                            pic.ImageLocation = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & slideNode.SelectSingleNode("qs:thumbNail", nspmgr).InnerText
                        Else
                            imageLocation = imageLocation.Split(".")(0)
                            pic.Image = My.Resources.slideThumbNails.ResourceManager.GetObject(imageLocation)
                        End If

                        'Bei Testversion ab dem zweiten Bild Hinweis-Label anzeigen
                        If version = "full" Or i = 0 Then
                            ToolTip1.SetToolTip(pic, slideNode.SelectSingleNode("qs:slideTitle", nspmgr).InnerText)
                        Else
                            ToolTip1.SetToolTip(pic, slideNode.SelectSingleNode("qs:slideTitle", nspmgr).InnerText)
                            Dim disabledText As Label = New Label
                            disabledText.AutoSize = True
                            disabledText.Text = My.Resources.inTrialVersionDeactivatedText
                            disabledText.BackColor = Color.Transparent
                            disabledText.ForeColor = My.Settings.labelForDisabledThumbnailsColor
                            pic.Controls.Add(disabledText)
                        End If
                        ' Only the Click handler is attached per thumbnail. Double-click insertion
                        ' works only through selectedPicture's WithEvents handler, that is, for
                        ' the currently selected picture.
                        AddHandler pic.Click, AddressOf clickOnPicture
                        panelSlides.Controls.Add(pic)
                        i = i + 1
                        panelSlides.Refresh()
                    Next
                    ' Counts matching slides in any section under the culture element. When there
                    ' is at least one, the first thumbnail is preselected and framed, and
                    ' insertion is enabled.
                    Dim querySelectedNode As String = e.Node.Text
                    Dim slideNodes2 As XmlNodeList = xmlDocSlides.SelectNodes(queryStart & "/*/qs:slide[qs:subCategory=" & addObjectToMyObjects.toXPathLiteral(querySelectedNode) & "]", nspmgr)
                    If slideNodes2.Count > 0 Then
                        ' Controls(0) is the first thumbnail, because picFrame is added to the
                        ' panel only after all pictures.
                        selectedPicture = TryCast(panelSlides.Controls.Item(0), PictureBox)
                        picFrame.Width = 165
                        picFrame.Height = 125
                        picFrame.BackColor = Color.DarkBlue
                        picFrame.Left = selectedPicture.Left - 2
                        picFrame.Top = selectedPicture.Top - 2
                        picFrame.SendToBack()
                        panelSlides.Controls.Add(picFrame)
                        panelSlides.Visible = True
                        btnInsertSlide.Enabled = True
                    End If
                Case Else

            End Select
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch exc As Exception
            End Try
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking the selected thumbnail inserts it, the same as pressing the insert button.
    ''' </summary>
    Private Sub selectedPicture_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles selectedPicture.DoubleClick
        insertSlide()
    End Sub

    ''' <summary>
    ''' Moves the frame to the clicked picture and makes it the insertion source. Outside the full
    ''' version the click is ignored, so selection stays on the first thumbnail.
    ''' </summary>
    Private Sub clickOnPicture(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            If version = "full" Then
                Dim pic As PictureBox = CType(sender, PictureBox)
                picFrame.Left = pic.Left - 2
                picFrame.Top = pic.Top - 2
                selectedPicture = pic
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch exc As Exception
            End Try
        End Try
    End Sub

    Private Sub btnInsertSlide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsertSlide.Click
        insertSlide()
    End Sub

    ''' <summary>
    ''' Copies the selected library slide into the active presentation right after the add-in's
    ''' remembered slide position. It then advances that position, so repeated inserts appear in the
    ''' order they were made.
    ''' </summary>
    Private Sub insertSlide()
        Try
            Dim index As Integer = Globals.ThisAddIn.activeSlidePosition
            Dim presentationName As String = ""
            Dim slideNumber As Integer = 0
            Dim activePresentation As PowerPoint.Presentation = Globals.ThisAddIn.Application.ActivePresentation
            Dim slidesCollection As PowerPoint.Slides = activePresentation.Slides


            ' Without a selection there is nothing to insert. Exit Sub still runs the Finally
            ' block and so still registers the undo step.
            If Not selectedPicture Is Nothing Then
                ' "folder\deck.pptx###7" splits at the last "###" into "folder\deck.pptx" and 7. A
                ' non-numeric suffix fails the implicit Integer conversion and lands in the Catch.
                Dim x As Integer = selectedPicture.Tag.ToString.LastIndexOf("###")
                presentationName = selectedPicture.Tag.ToString.Substring(0, x)
                slideNumber = selectedPicture.Tag.ToString.Substring(x + 3)
            Else
                Exit Sub
            End If

            If presentationName > "" And slideNumber > 0 Then
                Dim smallerPresentation As PowerPoint.Presentation = Nothing
                ' Personal slides are stored by SlideID, not by position, so FindBySlideID finds
                ' the same slide even after others were deleted from that presentation.
                If presentationName.ToUpper.Contains(My.Resources.Resources.mySlidesPresentationName.ToUpper) Then
                    ' The source presentations are opened read-only and without a window; they are
                    ' closed again right after the paste.
                    smallerPresentation = Globals.ThisAddIn.Application.Presentations.Open(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & presentationName, MsoTriState.msoCTrue, MsoTriState.msoFalse, MsoTriState.msoFalse)
                    smallerPresentation.Slides.FindBySlideID(slideNumber).Copy()
                Else
                    ' Corporate and built-in library slides store a one-based slide position, so
                    ' Range picks by index.
                    If presentationName.ToUpper.Contains(My.Resources.Resources.corporateSlidesFolder.ToUpper) Then
                        Dim corporateFolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
                        smallerPresentation = Globals.ThisAddIn.Application.Presentations.Open(corporateFolder & "\" & presentationName, MsoTriState.msoCTrue, MsoTriState.msoFalse, MsoTriState.msoFalse)
                        smallerPresentation.Slides.Range(slideNumber).Copy()
                    Else
                        ' Built-in library slides are read from a file in the temp folder, whose
                        ' name getPresNameFromNode derives from the stored presentation name.
                        smallerPresentation = Globals.ThisAddIn.Application.Presentations.Open(My.Computer.FileSystem.SpecialDirectories.Temp + "\" + getPresNameFromNode(presentationName), MsoTriState.msoCTrue, MsoTriState.msoFalse, MsoTriState.msoFalse)
                        smallerPresentation.Slides.Range(slideNumber).Copy()
                    End If
                End If
                ' Lets pending messages run so the clipboard copy completes before Paste reads it.
                System.Windows.Forms.Application.DoEvents()
                ' Paste inserts before the given index, so activeSlidePosition + 1 places the new
                ' slide directly after the remembered one.
                index = index + 1
                Dim pastedSlides As PowerPoint.SlideRange = slidesCollection.Paste(index)

                ' The source is closed only after the paste, because the clipboard content came
                ' from it.
                smallerPresentation.Close()
                Try
                    ' Gives the pasted slide the target master's footer text; a slide without a
                    ' footer throws here, and that is ignored so the insert still counts.
                    pastedSlides(1).HeadersFooters.Footer.Text = activePresentation.SlideMaster.HeadersFooters.Footer.Text
                Catch ex As Exception
                End Try

                ' Shows the new slide and stores its index, so the next insert lands after it.
                Globals.ThisAddIn.Application.ActiveWindow.View.GotoSlide(index)
                Globals.ThisAddIn.activeSlidePosition = index
                System.Windows.Forms.Application.DoEvents()
            End If

        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch exc As Exception
            End Try
        Finally
            ' Runs on every path, including the early exit and failures.
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub

    ''' <summary>
    ''' Keyword search over the merged document. Three passes run, over keywords1, keywords2 and
    ''' keywords3, and they lay thumbnails into the same grid used by the tree view.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            lblDescription.Text = ""
            Me.Refresh()

            Dim fileLocation As String = Globals.ThisAddIn.myHelpers.getApplicationPath + My.Resources.Resources.slideLibraryPath
            Me.Cursor = Cursors.WaitCursor
            pictureCategory.Visible = False
            panelSlides.Visible = False
            panelSlides.Controls.Clear()
            Dim i As Integer = 0
            ' Each match from the first pass is recorded here, keyed by its running index and
            ' slide number.
            Dim idStuff As New Collection

            ' Only slides under the culture element's slides section are searched, across every
            ' imported source.
            Dim keywordNodes As XmlNodeList = xmlDocSlides.SelectNodes(queryStart & "/qs:slides/qs:slide/qs:keywords1", nspmgr)
            For Each keyword As XmlNode In keywordNodes
                Dim mySlide As XmlNode = keyword.ParentNode
                Dim slideNr As String = mySlide.SelectSingleNode("qs:slideNumber", nspmgr).InnerText
                ' Comparison is case-insensitive substring matching on both sides. Empty search
                ' text, which Enter can still submit, matches every keyword element.
                If keyword.InnerText.ToUpper.Contains(txtSearch.Text.ToUpper) Then
                    idStuff.Add(slideNr, i & "$$$" & slideNr, Nothing, Nothing)
                    Dim pic As New PictureBox
                    pic.Name = "pic" & i
                    ' Tag format matches the tree view thumbnails, so insertSlide handles search
                    ' results the same way.
                    pic.Tag = mySlide.SelectSingleNode("qs:presentationName", nspmgr).InnerText & "###" & mySlide.SelectSingleNode("qs:slideNumber", nspmgr).InnerText
                    pic.Height = 120
                    pic.Width = 160
                    pic.Top = 10 + 130 * (i \ 3)
                    pic.Left = 10 + 170 * (i - 3 * (i \ 3))
                    pic.SizeMode = PictureBoxSizeMode.StretchImage
                    pic.BorderStyle = BorderStyle.None
                    pic.ErrorImage = Nothing
                    pic.InitialImage = Nothing
                    Dim imageLocation As String = mySlide.SelectSingleNode("qs:thumbNail", nspmgr).InnerText
                    ' The suffix is cut before the source test, so folder-name checks look only at
                    ' the text before the first dot.
                    imageLocation = imageLocation.Split(".")(0)

                    ' Corporate and personal paths keep their full stored value, extension
                    ' included, for ImageLocation; only the resource fallback uses the cut name.
                    If imageLocation.ToUpper.Contains(My.Resources.Resources.corporateSlidesFolder.ToUpper) Then
                        Dim corporateFolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
                        pic.ImageLocation = corporateFolder & "\" & mySlide.SelectSingleNode("qs:thumbNail", nspmgr).InnerText

                    ElseIf imageLocation.ToUpper.Contains(My.Resources.Resources.mySlidesFolder.ToUpper) Then
                        pic.ImageLocation = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & mySlide.SelectSingleNode("qs:thumbNail", nspmgr).InnerText
                    Else
                        imageLocation = imageLocation.Split(".")(0)
                        pic.Image = My.Resources.slideThumbNails.ResourceManager.GetObject(imageLocation)
                    End If
                    AddHandler pic.Click, AddressOf clickOnPicture
                    panelSlides.Controls.Add(pic)
                    'Bei Testversion ab dem zweiten Bild Hinweis-Label anzeigen
                    If version = "full" Or i = 0 Then
                        ToolTip1.SetToolTip(pic, mySlide.SelectSingleNode("qs:slideTitle", nspmgr).InnerText)
                    Else
                        ToolTip1.SetToolTip(pic, mySlide.SelectSingleNode("qs:slideTitle", nspmgr).InnerText)
                        Dim disabledText As Label = New Label
                        disabledText.AutoSize = True
                        disabledText.Text = My.Resources.inTrialVersionDeactivatedText
                        disabledText.BackColor = Color.Transparent
                        disabledText.ForeColor = My.Settings.labelForDisabledThumbnailsColor
                        pic.Controls.Add(disabledText)
                    End If
                    i = i + 1
                End If
            Next

            ' i is not reset between passes, so later passes continue the grid where the previous
            ' pass ended.
            keywordNodes = xmlDocSlides.SelectNodes(queryStart & "/qs:slides/qs:slide/qs:keywords2", nspmgr)
            For Each keyword As XmlNode In keywordNodes
                Dim mySlide As XmlNode = keyword.ParentNode
                Dim slideNr As String = mySlide.SelectSingleNode("qs:slideNumber", nspmgr).InnerText
                If keyword.InnerText.ToUpper.Contains(txtSearch.Text.ToUpper) And Not idStuff.Contains(slideNr) Then
                    Dim pic As New PictureBox
                    pic.Name = "pic" & i
                    pic.Tag = mySlide.SelectSingleNode("qs:presentationName", nspmgr).InnerText & "###" & mySlide.SelectSingleNode("qs:slideNumber", nspmgr).InnerText
                    pic.Height = 120
                    pic.Width = 160
                    pic.Top = 10 + 130 * (i \ 3)
                    pic.Left = 10 + 170 * (i - 3 * (i \ 3))
                    pic.SizeMode = PictureBoxSizeMode.StretchImage
                    pic.BorderStyle = BorderStyle.None
                    pic.ErrorImage = Nothing
                    pic.InitialImage = Nothing
                    Dim imageLocation As String = mySlide.SelectSingleNode("qs:thumbNail", nspmgr).InnerText
                    imageLocation = imageLocation.Split(".")(0)

                    If imageLocation.ToUpper.Contains(My.Resources.Resources.corporateSlidesFolder.ToUpper) Then
                        Dim corporateFolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
                        pic.ImageLocation = corporateFolder & "\" & mySlide.SelectSingleNode("qs:thumbNail", nspmgr).InnerText

                    ElseIf imageLocation.ToUpper.Contains(My.Resources.Resources.mySlidesFolder.ToUpper) Then
                        pic.ImageLocation = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & mySlide.SelectSingleNode("qs:thumbNail", nspmgr).InnerText
                    Else
                        imageLocation = imageLocation.Split(".")(0)
                        pic.Image = My.Resources.slideThumbNails.ResourceManager.GetObject(imageLocation)
                    End If
                    AddHandler pic.Click, AddressOf clickOnPicture
                    panelSlides.Controls.Add(pic)
                    'Bei Testversion ab dem zweiten Bild Hinweis-Label anzeigen
                    If version = "full" Or i = 0 Then
                        ToolTip1.SetToolTip(pic, mySlide.SelectSingleNode("qs:slideTitle", nspmgr).InnerText)
                    Else
                        ToolTip1.SetToolTip(pic, mySlide.SelectSingleNode("qs:slideTitle", nspmgr).InnerText)
                        Dim disabledText As Label = New Label
                        disabledText.AutoSize = True
                        disabledText.Text = My.Resources.inTrialVersionDeactivatedText
                        disabledText.BackColor = Color.Transparent
                        disabledText.ForeColor = My.Settings.labelForDisabledThumbnailsColor
                        pic.Controls.Add(disabledText)
                    End If
                    i = i + 1
                End If
            Next
            ' Third keyword field, handled the same way as the second.
            keywordNodes = xmlDocSlides.SelectNodes(queryStart & "/qs:slides/qs:slide/qs:keywords3", nspmgr)
            For Each keyword As XmlNode In keywordNodes
                Dim mySlide As XmlNode = keyword.ParentNode
                Dim slideNr As String = mySlide.SelectSingleNode("qs:slideNumber", nspmgr).InnerText
                If keyword.InnerText.ToUpper.Contains(txtSearch.Text.ToUpper) And Not idStuff.Contains(slideNr) Then
                    Dim pic As New PictureBox
                    pic.Name = "pic" & i
                    pic.Tag = mySlide.SelectSingleNode("qs:presentationName", nspmgr).InnerText & "###" & mySlide.SelectSingleNode("qs:slideNumber", nspmgr).InnerText
                    pic.Height = 120
                    pic.Width = 160
                    pic.Top = 10 + 130 * (i \ 3)
                    pic.Left = 10 + 170 * (i - 3 * (i \ 3))
                    pic.SizeMode = PictureBoxSizeMode.StretchImage
                    pic.BorderStyle = BorderStyle.None
                    pic.ErrorImage = Nothing
                    pic.InitialImage = Nothing
                    Dim imageLocation As String = mySlide.SelectSingleNode("qs:thumbNail", nspmgr).InnerText
                    imageLocation = imageLocation.Split(".")(0)

                    If imageLocation.ToUpper.Contains(My.Resources.Resources.corporateSlidesFolder.ToUpper) Then
                        Dim corporateFolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
                        pic.ImageLocation = corporateFolder & "\" & mySlide.SelectSingleNode("qs:thumbNail", nspmgr).InnerText

                    ElseIf imageLocation.ToUpper.Contains(My.Resources.Resources.mySlidesFolder.ToUpper) Then
                        pic.ImageLocation = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & mySlide.SelectSingleNode("qs:thumbNail", nspmgr).InnerText
                    Else
                        imageLocation = imageLocation.Split(".")(0)
                        pic.Image = My.Resources.slideThumbNails.ResourceManager.GetObject(imageLocation)
                    End If
                    AddHandler pic.Click, AddressOf clickOnPicture
                    panelSlides.Controls.Add(pic)
                    'Bei Testversion ab dem zweiten Bild Hinweis-Label anzeigen
                    If version = "full" Or i = 0 Then
                        ToolTip1.SetToolTip(pic, mySlide.SelectSingleNode("qs:slideTitle", nspmgr).InnerText)

                    Else
                        ToolTip1.SetToolTip(pic, mySlide.SelectSingleNode("qs:slideTitle", nspmgr).InnerText)
                        Dim disabledText As Label = New Label
                        disabledText.AutoSize = True
                        disabledText.Text = My.Resources.inTrialVersionDeactivatedText
                        disabledText.BackColor = Color.Transparent
                        disabledText.ForeColor = My.Settings.labelForDisabledThumbnailsColor
                        pic.Controls.Add(disabledText)
                    End If
                    i = i + 1
                End If
            Next
            ' At least one match: the first picture is selected and framed, the insert button is
            ' enabled, and a summary message is shown.
            If i > 0 Then
                selectedPicture = TryCast(panelSlides.Controls.Item(0), PictureBox)
                picFrame.Width = 249
                picFrame.Height = 188
                picFrame.BackColor = Color.DarkBlue
                picFrame.Left = selectedPicture.Left - 2
                picFrame.Top = selectedPicture.Top - 2

                picFrame.SendToBack()
                panelSlides.Controls.Add(picFrame)
                panelSlides.Visible = True
                btnInsertSlide.Enabled = True

                lblDescription.Text = My.Resources.msgSlidesFound
            Else
                ' The panel is still made visible, showing an empty area, with insertion disabled
                ' and a no-results message.
                panelSlides.Visible = True
                btnInsertSlide.Enabled = False
                lblDescription.Text = My.Resources.msgNoSlidesFound
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch exc As Exception
            End Try
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' WinForms sends mouse-wheel input to the focused control, so focusing on hover lets the wheel
    ''' scroll the control under the pointer.
    ''' </summary>
    Private Sub TreeView1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeView1.MouseEnter
        Try
            TreeView1.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub panelSlides_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelSlides.DoubleClick
        MsgBox("Klick")
    End Sub

    Private Sub panelSlides_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panelSlides.MouseEnter
        Try
            panelSlides.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Focus moves to the panel only when it is showing; otherwise the tree keeps it.
    ''' </summary>
    Private Sub TreeView1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeView1.MouseLeave
        Try
            If panelSlides.Visible = True Then
                panelSlides.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter runs the search directly. The click handler ignores its arguments, so Nothing is
    ''' passed for both.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSearch_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the text before the first dot, takes its last space-separated word and prefixes the
    ''' add-in's GUID. For example, "Deck Part 12.pptx" becomes slidesPresGuid &amp; "-12".
    ''' </summary>
    Private Function getPresNameFromNode(ByVal nodeValue As String) As String
        Dim strArray() As String = Split(nodeValue, ".")
        Dim strArraySplittet() As String = Split(strArray(0), " ")
        Return Globals.ThisAddIn.slidesPresGuid & "-" & strArraySplittet(strArraySplittet.Length - 1)
    End Function

    ''' <summary>
    ''' Keeps the search button in step with the text: disabled whenever the box is empty.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        Try
            btnSearch.Enabled = (txtSearch.Text > "")
        Catch ex As Exception
        End Try
    End Sub

    '****************************************************************MySlides-Tab
    Private Sub pageMySlides_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pageMySlides.Paint
        ' Re-evaluated on every repaint. Capturing needs an open presentation, plus a non-blank
        ' subcategory and caption.
        Try
            panelActualSlide.Enabled = Globals.ThisAddIn.myHelpers.checkForActivePresentation
            Me.btnTakeUp.Enabled = (cboSubCategories.Text.Trim() > "" And txtCaption.Text.Trim() > "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the stored description when the picked name matches a personal subcategory, and clears
    ''' it otherwise. A failing lookup also clears it.
    ''' </summary>
    Private Sub cboSubCategories_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubCategories.SelectedIndexChanged
        Try
            Dim subCategoryNode As XmlNode = xmlDocMySlides.SelectSingleNode(queryStart & "/*/qs:subCategory[qs:caption=" & addObjectToMyObjects.toXPathLiteral(cboSubCategories.Text) & "]", nspmgr)
            If Not subCategoryNode Is Nothing Then
                txtNewDescrription.Text = subCategoryNode.SelectSingleNode("qs:description", nspmgr).InnerText
            Else
                txtNewDescrription.Text = ""
            End If
        Catch ex As Exception
            txtNewDescrription.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Any edit of the name clears the description. Selecting an entry or leaving the box fills it
    ''' in again.
    ''' </summary>
    Private Sub cboSubCategories_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubCategories.TextChanged
        Try
            btnTakeUp.Enabled = (cboSubCategories.Text.Trim() > "" And txtCaption.Text.Trim() > "")
            txtNewDescrription.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the box with an unknown, non-empty name creates that subcategory in xmlDocMySlides
    ''' under the personal category. The node exists only in memory until a later save writes the
    ''' file.
    ''' </summary>
    Private Sub cboSubCategories_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubCategories.LostFocus
        Try
            Dim subCategoryNode As XmlNode = xmlDocMySlides.SelectSingleNode(queryStart & "/*/qs:subCategory[qs:caption=" & addObjectToMyObjects.toXPathLiteral(cboSubCategories.Text) & "]", nspmgr)
            If Not subCategoryNode Is Nothing Then
                txtNewDescrription.Text = subCategoryNode.SelectSingleNode("qs:description", nspmgr).InnerText
            Else
                txtNewDescrription.Text = ""
                If cboSubCategories.Text > "" Then
                    'New SubCategory Node
                    Dim subCategoryNodeNew As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:subCategory", nameSpaceUri)
                    Dim categoryNodeNew As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:category", nameSpaceUri)
                    categoryNodeNew.InnerText = My.Resources.mySlidesCategoryCaption
                    Dim captionNodeNew As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:caption", nameSpaceUri)
                    captionNodeNew.InnerText = cboSubCategories.Text
                    Dim descriptionNodeNew As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:description", nameSpaceUri)
                    subCategoryNodeNew.AppendChild(categoryNodeNew)
                    subCategoryNodeNew.AppendChild(captionNodeNew)
                    subCategoryNodeNew.AppendChild(descriptionNodeNew)
                    ' Appended to the first subCategories element in the personal document, the
                    ' one created with the skeleton.
                    xmlDocMySlides.SelectSingleNode("*//qs:subCategories", nspmgr).AppendChild(subCategoryNodeNew)
                End If
            End If
        Catch ex As Exception
            txtNewDescrription.Text = ""
        End Try
    End Sub

    Private Sub txtCaption_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCaption.TextChanged
        Try
            Me.btnTakeUp.Enabled = (cboSubCategories.Text.Trim() > "" And txtCaption.Text.Trim() > "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the edited description into the matching in-memory subcategory; it reaches disk with
    ''' the next save of the personal XML.
    ''' </summary>
    Private Sub txtNewDescrription_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNewDescrription.LostFocus
        Try
            Dim subCategoryNode As XmlNode = xmlDocMySlides.SelectSingleNode(queryStart & "/*/qs:subCategory[qs:caption=" & addObjectToMyObjects.toXPathLiteral(cboSubCategories.Text) & "]", nspmgr)
            If Not subCategoryNode Is Nothing Then
                If cboSubCategories.Text > "" Then
                    Dim descriptionNode As XmlNode = subCategoryNode.SelectSingleNode("qs:description", nspmgr)
                    descriptionNode.InnerText = txtNewDescrription.Text
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Captures the current slide into the personal collection. The steps are: export a thumbnail,
    ''' paste the slide at the end of the personal presentation, record a slide element pointing at
    ''' both, save the presentation and the XML, and close the dialog.
    ''' </summary>
    Private Sub btnTakeUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTakeUp.Click
        Try

            If Globals.ThisAddIn.myHelpers.checkForActivePresentation Then
                Dim mySlidesTempFolder As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & My.Resources.Resources.myAlsaLinFolder & "\" & My.Resources.Resources.mySlidesFolder
                Dim activePresentation As PowerPoint.Presentation = Globals.ThisAddIn.Application.ActivePresentation
                Dim mySlidesPresentation As PowerPoint.Presentation = Nothing
                ' TryCast yields Nothing when the view is not showing a slide, and then nothing is
                ' captured.
                Dim myPic As PowerPoint.Slide = TryCast(Globals.ThisAddIn.Application.ActiveWindow.View.Slide, PowerPoint.Slide)
                If Not myPic Is Nothing Then
                    Dim mySlidesDiFo As New System.IO.FileInfo(mySlidesTempFolder & "\" & My.Resources.Resources.mySlidesPresentationName)
                    ' A first capture creates the personal presentation from the add-in template
                    ' with one slide of the first layout and saves it. That slide stays in the
                    ' file ahead of captured slides.
                    If Not mySlidesDiFo.Exists Then
                        mySlidesPresentation = Globals.ThisAddIn.Application.Presentations.Add(MsoTriState.msoFalse)
                        mySlidesPresentation.ApplyTemplate(Globals.ThisAddIn.myHelpers.getApplicationPath + My.Resources.Resources.templateFullName)
                        mySlidesPresentation.Slides.AddSlide(1, mySlidesPresentation.SlideMaster.CustomLayouts(1))
                        mySlidesPresentation.SaveAs(mySlidesDiFo.FullName, PowerPoint.PpSaveAsFileType.ppSaveAsDefault, MsoTriState.msoTriStateMixed)
                    Else
                        ' Opened writable and without a window, so the pasted slide can be saved.
                        mySlidesPresentation = Globals.ThisAddIn.Application.Presentations.Open(mySlidesDiFo.FullName, MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoFalse)
                    End If
                    If Not mySlidesPresentation Is Nothing Then
                        'Exporting the thumbnail
                        Dim uniqueId As Guid = Guid.NewGuid
                        Dim slideName As String = uniqueId.ToString
                        ' Exported at 160 by 120, the same size as the PictureBox cells in the
                        ' browser grid.
                        myPic.Export(mySlidesTempFolder & "\" & slideName & ".png", "PNG", 160, 120)
                        Dim copiedSlide As PowerPoint.Slide = Nothing
                        ' DoEvents after Copy and after Paste lets the clipboard operations
                        ' complete before the next step reads their result.
                        myPic.Copy()
                        System.Windows.Forms.Application.DoEvents()
                        mySlidesPresentation.Slides.Paste(-1)
                        System.Windows.Forms.Application.DoEvents()
                        ' The pasted copy is taken as the last slide of the personal presentation.
                        copiedSlide = mySlidesPresentation.Slides.Item(mySlidesPresentation.Slides.Count)
                        Dim slidesNode As XmlNode = xmlDocMySlides.SelectSingleNode("*//qs:slides", nspmgr)
                        If Not slidesNode Is Nothing Then
                            Dim slideNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:slide", nameSpaceUri)

                            Dim presentationNameNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:presentationName", nameSpaceUri)
                            ' Paths are stored relative to My Documents; the insert, thumbnail and
                            ' delete code prepend that folder again.
                            presentationNameNode.InnerText = My.Resources.myAlsaLinFolder & "\" & My.Resources.Resources.mySlidesFolder & "\" & My.Resources.mySlidesPresentationName
                            slideNode.AppendChild(presentationNameNode)

                            Dim captionNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:slideTitle", nameSpaceUri)
                            captionNode.InnerText = txtCaption.Text
                            slideNode.AppendChild(captionNode)

                            Dim subCategoryNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:subCategory", nameSpaceUri)
                            subCategoryNode.InnerText = cboSubCategories.Text
                            slideNode.AppendChild(subCategoryNode)

                            Dim slideNumberNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:slideNumber", nameSpaceUri)
                            ' The SlideID is stored instead of the position because IDs survive
                            ' deletions of other slides. insertSlide and tb_RowDeleting look
                            ' slides up by this value.
                            slideNumberNode.InnerText = copiedSlide.SlideID.ToString
                            slideNode.AppendChild(slideNumberNode)

                            Dim thumbNailNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:thumbNail", nameSpaceUri)
                            thumbNailNode.InnerText = My.Resources.myAlsaLinFolder & "\" & My.Resources.Resources.mySlidesFolder & "\" & slideName & ".png"
                            slideNode.AppendChild(thumbNailNode)

                            ' Only keywords1 is written for personal slides, so the search's
                            ' second and third passes never match them.
                            Dim keywordsNode As XmlNode = xmlDocMySlides.CreateNode(XmlNodeType.Element, "qs:keywords1", nameSpaceUri)
                            keywordsNode.InnerText = txtKeywords1.Text
                            slideNode.AppendChild(keywordsNode)

                            slidesNode.AppendChild(slideNode)
                        End If
                        ' The presentation is saved before the XML, so a recorded SlideID always
                        ' refers to a slide already on disk.
                        mySlidesPresentation.Save()
                        mySlidesPresentation.Close()
                        xmlDocMySlides.Save(mySlidesTempFolder & "\" & My.Resources.Resources.mySlidesXMLDoc)
                        ' Closing the dialog discards the in-memory tree. The next open reads the
                        ' saved files and merges again.
                        Me.Close()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the thumbnail of the row the navigator moved to, or clears the picture when no row is
    ''' current.
    ''' </summary>
    Private Sub SlidesBindingSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SlidesBindingSource.CurrentChanged
        Try
            Dim datarowView As DataRowView = TryCast(SlidesBindingSource.Current, DataRowView)
            If Not datarowView Is Nothing Then
                Dim aRow As TempDS.slidesRow = TryCast(datarowView.Row, TempDS.slidesRow)
                ' thumbNail is relative to My Documents, as written by btnTakeUp.
                Dim sNiggelBild As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + aRow.thumbNail
                picSlideCollection.ImageLocation = sNiggelBild
            Else
                picSlideCollection.ImageLocation = ""
            End If
            BindingNavigatorDeleteItem.Enabled = SlidesBindingSource.Position >= 0
            BindingNavigatorSaveItem.Enabled = SlidesBindingSource.Position >= 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' After a row is removed, the display is synchronised with whatever row the binding source now
    ''' points at.
    ''' </summary>
    Private Sub tb_RowDeleted(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles tb.RowDeleted
        Try
            Dim datarowView As DataRowView = TryCast(SlidesBindingSource.Current, DataRowView)
            If Not datarowView Is Nothing Then
                Dim aRow As TempDS.slidesRow = TryCast(datarowView.Row, TempDS.slidesRow)
                Dim sNiggelBild As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + aRow.thumbNail
                picSlideCollection.ImageLocation = sNiggelBild
            Else
                picSlideCollection.ImageLocation = ""
            End If
            BindingNavigatorDeleteItem.Enabled = SlidesBindingSource.Position >= 0
            BindingNavigatorSaveItem.Enabled = SlidesBindingSource.Position >= 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs before the row leaves the table and removes its three traces: the slide in the personal
    ''' presentation, the thumbnail file, and the slide element in the XML.
    ''' </summary>
    Private Sub tb_RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles tb.RowDeleting
        Try
            Dim mySlidesTempFolder As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & My.Resources.Resources.myAlsaLinFolder & "\" & My.Resources.Resources.mySlidesFolder

            Dim aRow As TempDS.slidesRow = CType(e.Row, TempDS.slidesRow)

            'Delete Slide from Temp-Presentation 
            Dim presentation As PowerPoint.Presentation = Globals.ThisAddIn.Application.Presentations.Open(mySlidesTempFolder & "\" & My.Resources.Resources.mySlidesPresentationName, MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoFalse)

            Dim slide As PowerPoint.Slide
            ' FindBySlideID throws for an unknown ID. Treating that as Nothing lets the thumbnail
            ' and XML cleanup go ahead even when the slide is already gone.
            Try
                slide = presentation.Slides.FindBySlideID(aRow.slideNumber)
            Catch ex As Exception
                slide = Nothing
            End Try

            If Not slide Is Nothing Then
                slide.Delete()
            End If

            ' The presentation is saved and closed whether or not a slide was found.
            presentation.Save()
            presentation.Close()
            Application.DoEvents()

            Dim pic As New System.IO.FileInfo(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + aRow.thumbNail)
            If pic.Exists Then
                pic.Delete()
            End If

            ' Matches by the SlideID text stored in slideNumber, the same key the table row
            ' carries.
            Dim delSlideNode As XmlNode = xmlDocMySlides.SelectSingleNode(queryStart & "/qs:slides/qs:slide[qs:slideNumber='" & aRow.slideNumber & "']", nspmgr)
            If Not delSlideNode Is Nothing Then
                xmlDocMySlides.SelectSingleNode(queryStart & "/qs:slides", nspmgr).RemoveChild(delSlideNode)
            End If
            ' Offers to drop subcategories that now have no slides; this also re-merges and
            ' refreshes the combo box and list.
            checkForEmptySubCategories()

            'Save Xml-File
            xmlDocMySlides.Save(mySlidesTempFolder & "\" & My.Resources.Resources.mySlidesXMLDoc)
            ' Re-merges after the save so the tree view's source no longer contains the deleted
            ' slide.
            mergeXmlDocs(isPresentCorporateXml)

            'Bing... Originales DataSource (Tree) neu laden
            TreeView1.SelectedNode = TreeView1.Nodes(0)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, RemoveCurrent deletes the row, which triggers tb_RowDeleting and
    ''' performs the file and XML deletions.
    ''' </summary>
    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        Try
            Dim meRes As MsgBoxResult = MsgBox(My.Resources.msgDeleteASlide, MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title)
            If meRes = MsgBoxResult.Yes Then
                SlidesBindingSource.RemoveCurrent()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorSaveItem.Click
        Try
            Dim mySlidesTempFolder As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & My.Resources.Resources.myAlsaLinFolder & "\" & My.Resources.Resources.mySlidesFolder
            'Änderungen in Xml einpflegen
            SlidesBindingSource.EndEdit()

            ' Pending grid edits have just been committed by EndEdit. Only slideTitle and
            ' keywords1 are copied back, matched by slideNumber, so edits to other columns are not
            ' persisted.
            For Each aRow As TempDS.slidesRow In tb.Select()
                Dim lslideNode As XmlNode = Nothing
                lslideNode = xmlDocMySlides.SelectSingleNode(queryStart & "/*/qs:slide[qs:slideNumber='" & aRow.slideNumber & "']", nspmgr)
                If Not lslideNode Is Nothing Then
                    lslideNode.SelectSingleNode("qs:slideTitle", nspmgr).InnerText = aRow.slideTitle
                    lslideNode.SelectSingleNode("qs:keywords1", nspmgr).InnerText = aRow.keywords1
                End If
            Next
            checkForEmptySubCategories()
            xmlDocMySlides.Save(mySlidesTempFolder & "\" & My.Resources.Resources.mySlidesXMLDoc)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The special first list entry shows every row. Any other entry filters by exact subcategory,
    ''' with single quotes doubled for the filter expression, so "Bob's" becomes 'Bob''s'.
    ''' </summary>
    Private Sub lstSubCategories_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSubCategories.SelectedIndexChanged
        Try
            If lstSubCategories.Text = My.Resources.likeSymbolForRows Then
                SlidesBindingSource.Filter = "subCategory like '*'"
            Else
                SlidesBindingSource.Filter = "subCategory = '" + lstSubCategories.Text.Replace("'", "''") + "'"
            End If

            BindingNavigatorDeleteItem.Enabled = SlidesBindingSource.Position >= 0
            BindingNavigatorSaveItem.Enabled = SlidesBindingSource.Position >= 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Finds personal subcategories that no slide references and, after confirmation, removes them
    ''' from the XML and from the first root node of the tree. It then re-merges and refreshes the
    ''' combo box and list in either case.
    ''' </summary>
    Private Sub checkForEmptySubCategories()
        Try
            Dim toDelSCNodes As New List(Of XmlNode)
            ' Candidates are collected first and removed afterwards, so the XML is not modified
            ' while the node list is being enumerated.
            For Each subCategoryNode As XmlNode In xmlDocMySlides.SelectNodes(queryStart & "/qs:subCategories/qs:subCategory", nspmgr)
                Dim subCategoryValue As String = subCategoryNode.SelectSingleNode("qs:caption", nspmgr).InnerText
                Dim slideNodes As XmlNodeList = xmlDocMySlides.SelectNodes(queryStart & "/qs:slides/qs:slide[qs:subCategory='" & subCategoryValue & "']", nspmgr)
                If slideNodes.Count = 0 Then
                    toDelSCNodes.Add(subCategoryNode)
                End If
            Next
            ' The question is asked only when at least one empty subcategory exists; the tree
            ' selection is reset in both answer cases.
            If toDelSCNodes.Count > 0 Then
                Dim meRes As MsgBoxResult = MsgBox(My.Resources.msgDeleteEmptyCategories, MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title)
                If meRes = MsgBoxResult.Yes Then
                    For Each node As XmlNode In toDelSCNodes

                        xmlDocMySlides.SelectSingleNode(queryStart & "/qs:subCategories", nspmgr).RemoveChild(node)
                        Dim indexToDelete As Integer = -1
                        ' TreeView1.Nodes(0) is the personal category, because mergeXmlDocs places
                        ' the personal section first and the tree follows document order.
                        For Each anotherNode As TreeNode In TreeView1.Nodes(0).Nodes
                            If anotherNode.Text = node.SelectSingleNode("qs:caption", nspmgr).InnerText Then
                                indexToDelete = anotherNode.Index
                                Exit For
                            End If
                        Next
                        If indexToDelete >= 0 Then
                            TreeView1.Nodes(0).Nodes.RemoveAt(indexToDelete)
                        End If
                    Next
                Else
                End If
                ' Reselecting the first node fires AfterSelect, which rebuilds the right-hand
                ' panel.
                TreeView1.SelectedNode = TreeView1.Nodes(0)
            End If
            ' Re-merging runs even when nothing was removed, so callers always get a fresh
            ' xmlDocSlides.
            mergeXmlDocs(isPresentCorporateXml)
            actualizeCboAndLst()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds both pickers from the personal subcategories. The list always starts with the
    ''' all-rows entry that lstSubCategories_SelectedIndexChanged checks for.
    ''' </summary>
    Private Sub actualizeCboAndLst()
        Try
            cboSubCategories.Items.Clear()
            cboSubCategories.Text = ""
            lstSubCategories.Items.Clear()
            lstSubCategories.Items.Add(My.Resources.Resources.likeSymbolForRows)
            ' Captions are read from every subCategory under the culture element. Entries without
            ' a caption child are skipped.
            For Each subCategoryNode As XmlNode In xmlDocMySlides.SelectNodes(queryStart & "/*/qs:subCategory", nspmgr)
                Dim subCategoryValueNode As XmlNode = subCategoryNode.SelectSingleNode("qs:caption", nspmgr)
                If Not subCategoryValueNode Is Nothing Then
                    cboSubCategories.Items.Add(subCategoryValueNode.InnerText)
                    lstSubCategories.Items.Add(subCategoryValueNode.InnerText)
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds xmlDocSlides from scratch. The library file is reloaded, which drops earlier
    ''' imports, so repeated calls never duplicate sections. The corporate and personal culture
    ''' elements are then inserted as first children of the root.
    ''' </summary>
    Private Sub mergeXmlDocs(ByVal bln As Boolean)
        Try
            Dim path As String = Globals.ThisAddIn.myHelpers.getApplicationPath
            path = path + My.Resources.Resources.slideLibraryPath
            path = path & "\" & My.Resources.Resources.slidesXmlDoc
            ' The root element is the document's last child, and the new sections are inserted
            ' before its current first child.
            xmlDocSlides.Load(path)

            ' The corporate section is inserted first and the personal one after it, both at the
            ' front. The final order is personal, corporate, library.
            If bln Then
                Dim oImportedNode As XmlNode = xmlDocSlides.ImportNode(xmlDocCorporateSlides.SelectSingleNode(queryStart, nspmgr), True)
                xmlDocSlides.LastChild.InsertBefore(oImportedNode, xmlDocSlides.LastChild.FirstChild)
            End If
            ' Import is a deep copy, so later edits to xmlDocMySlides reach the tree only through
            ' another merge.
            Dim oImportedNode2 As XmlNode = xmlDocSlides.ImportNode(xmlDocMySlides.SelectSingleNode(queryStart, nspmgr), True)
            xmlDocSlides.LastChild.InsertBefore(oImportedNode2, xmlDocSlides.LastChild.FirstChild)
        Catch ex As Exception
        End Try
    End Sub
End Class

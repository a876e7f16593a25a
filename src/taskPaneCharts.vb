' A PowerPoint task pane that lists chart categories from an XML library in a tree, shows a
' thumbnail grid for the chosen category and pastes the chart shapes of a source slide into the
' active window. Load reads an optional corporate XML file and the standard one, merges the
' corporate language element into the standard document, fills the tree and loads the first
' category's pictures. Picking a tree node rebuilds the grid through loadPictures, and each
' thumbnail's Tag carries "presentation###slideNumber". Clicking a thumbnail (full version only)
' moves the frame and records selectedPicture, which the insert button or a double-click then
' opens and copies from. The version field read in the constructor gates those clicks and overlays
' a label on every thumbnail but the first.
Imports System.Xml
Imports System.IO
Imports Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint


Public Class taskPaneCharts

    ''' <summary>
    ''' Dark blue box kept across grid reloads and placed behind the selected thumbnail so that it
    ''' shows as a border.
    ''' </summary>
    Dim picFrame As New Windows.Forms.PictureBox
    Dim xmlDocCharts As New XmlDocument
    Dim xmlDocCorporateCharts As New XmlDocument
    ''' <summary>
    ''' Bound to xmlDocCharts' name table; the "qs" prefix is added in Load and is used for queries
    ''' on both documents.
    ''' </summary>
    Dim nspmgrCharts As New XmlNamespaceManager(xmlDocCharts.NameTable)
    ''' <summary>
    ''' First '#'-separated field of the decrypted value, compared with "full"; if decryption throws
    ''' it stays Nothing and never equals "full".
    ''' </summary>
    Dim mVersion As String
    Dim queryStart As String
    ''' <summary>
    ''' WithEvents, so the DoubleClick handler follows whichever picture is currently assigned here.
    ''' </summary>
    Private WithEvents selectedPicture As System.Windows.Forms.PictureBox

#Region " Constructor "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Try
            'Get decrypted value
            Dim tagValue As String = Globals.ThisAddIn.myHelpers.getDecryptedValue()
            ' Split returns at least one element, so index 0 exists even without '#'; "full#abc"
            ' gives "full".
            mVersion = Split(tagValue, "#")(0)
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch exNext As Exception
            End Try
        End Try
    End Sub

#End Region
    Private Sub taskPaneCharts_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        treeCategories.Focus()
    End Sub

    Private Sub taskPaneCharts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim corporateChartsAvailable As Boolean = False
        'First try load the corporate objects library from ApplicationData folder if exists
        Try
            Dim strAllUserData As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            ' Path is CommonApplicationData\corporate folder\charts folder\XML file; a missing
            ' file or failed Load is swallowed, leaving the flag False.
            Dim fi As New FileInfo(strAllUserData + "\" + My.Resources.corporateAlsaLinFolder + "\" & _
                                                    My.Resources.corporateChartsFolder + "\" + _
                                                    My.Resources.corporateChartsXmlDoc)
            If fi.Exists Then
                xmlDocCorporateCharts.Load(fi.FullName)
                corporateChartsAvailable = True
            End If
        Catch ex As Exception
        End Try
        Try
            'load the charts library from the application folder
            Dim TwoLetterLangWin As String = Globals.ThisAddIn.legacyTemplateCulture.TwoLetterISOLanguageName
            queryStart = "*//qs:" & TwoLetterLangWin
            Dim queryStr As String = queryStart & "/qs:categories/qs:category"
            ' The prefix must exist before any query, including those in mergeXmlDocs and
            ' loadPictures.
            nspmgrCharts.AddNamespace("qs", "urn:pelviVio:alsaLin:basic:charts")
            Dim strApplicationPath As String = Globals.ThisAddIn.myHelpers.getApplicationPath()
            strApplicationPath = strApplicationPath & "\" & My.Resources.chartsLibraryPath & "\" & My.Resources.chartsXmlDoc
            ' The standard document must be loaded before the merge, since the corporate node is
            ' inserted into it.
            xmlDocCharts.Load(strApplicationPath)
            'merge xml documents, ie docs with same root, with standard and corporate charts
            mergeXmlDocs(corporateChartsAvailable)
            ' After the merge the corporate categories precede the standard ones in document
            ' order, so they are listed first.
            Dim chartsNode As XmlNodeList = xmlDocCharts.SelectNodes(queryStr, nspmgrCharts)
            For Each elt As XmlNode In chartsNode
                treeCategories.Nodes.Add(elt.SelectSingleNode("qs:caption", nspmgrCharts).InnerText)
            Next
            ' With no categories Item(0) is Nothing and this throws; the error is logged and the
            ' tree stays empty.
            Dim selCatagory As String = chartsNode.Item(0).SelectSingleNode("qs:caption", nspmgrCharts).InnerText
            loadPictures(selCatagory)
            ' Setting SelectedNode raises AfterSelect, which calls loadPictures again for this
            ' category.
            treeCategories.SelectedNode = treeCategories.Nodes.Item(0)
            ' Shared with the add-in so that btnInsert_Click can restore the selection afterwards.
            Globals.ThisAddIn.trnSelected = treeCategories.SelectedNode
            treeCategories.Focus()
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch exNext As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Merge the standard and corporate xml documents
    ''' </summary>
    ''' <param name="bln">if true then there is both a corporate and a standard document</param>
    ''' <remarks></remarks>
    Private Sub mergeXmlDocs(ByVal bln As Boolean)
        Try
            If bln Then
                ' Deep-copies the corporate language element into this document; if the query
                ' matches nothing the import throws and is swallowed, leaving the standard library
                ' alone.
                Dim impNode As XmlNode = xmlDocCharts.ImportNode(xmlDocCorporateCharts.SelectSingleNode(queryStart, _
                                                   nspmgrCharts), True)
                ' LastChild is taken as the root element; the corporate node becomes its first
                ' child.
                xmlDocCharts.LastChild.InsertBefore(impNode, xmlDocCharts.LastChild.FirstChild)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Load thumbnails in panel and add tooltips
    ''' </summary>
    ''' <param name="category">category of objects</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub loadPictures(ByVal category As String)
        Try
            Dim TwoLetterLangWin As String = Globals.ThisAddIn.legacyTemplateCulture.TwoLetterISOLanguageName
            ' Local that shadows the field and uses a single slash, so the language element must
            ' be a direct child of the root.
            Dim queryStart As String = "*/qs:" & TwoLetterLangWin
            Dim xmlNodeList As XmlNodeList = xmlDocCharts.SelectNodes(queryStart & "/qs:objects/qs:object" & _
                                                                      "[qs:category=" & addObjectToMyObjects.toXPathLiteral(category) & "]", nspmgrCharts)
            Dim i As Integer = 0
            ' Walks backwards because disposing a control removes it from the collection; picFrame
            ' is skipped so it can be reused, and images are disposed with their boxes.
            For j As Integer = panelCharts.Controls.Count - 1 To 0 Step -1
                Dim ctl As Control = panelCharts.Controls(j)
                If ctl IsNot picFrame Then
                    Dim pb As PictureBox = TryCast(ctl, PictureBox)
                    If pb IsNot Nothing AndAlso pb.Image IsNot Nothing Then pb.Image.Dispose()
                    ctl.Dispose()
                End If
            Next
            ' Also removes picFrame, which is added again at the end.
            panelCharts.Controls.Clear()
            For Each node As XmlNode In xmlNodeList
                Try
                    Dim pictureBox As New PictureBox
                    Dim pptLoc As String = node.SelectSingleNode("qs:presentationName", nspmgrCharts).InnerText
                    'store the location of the Presentation as Tag
                    pictureBox.Tag = pptLoc & "###" & node.SelectSingleNode("qs:slideNumber", nspmgrCharts).InnerText
                    pictureBox.Height = 100
                    pictureBox.Width = 100
                    ' Two-column grid of 100-pixel cells with 10-pixel gaps: i = 3 gives Top 10 +
                    ' 110*1 = 120 and Left 10 + 110*(3-2) = 120; i = 0 gives (10, 10).
                    pictureBox.Top = 10 + 110 * (i \ 2)
                    pictureBox.Left = 10 + 110 * (i - 2 * (i \ 2))
                    pictureBox.SizeMode = PictureBoxSizeMode.StretchImage
                    pictureBox.BorderStyle = BorderStyle.None
                    Dim strCorporatePath As String
                    Dim strStandardPath As String
                    ' A presentation path containing the corporate folder name (case-insensitive)
                    ' means the thumbnail lives under CommonApplicationData; otherwise under the
                    ' application's charts library.
                    If pptLoc.ToUpper.Contains(My.Resources.corporateAlsaLinFolder.ToUpper) Then
                        strCorporatePath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        pictureBox.ImageLocation = strCorporatePath + "\" + node.SelectSingleNode("qs:thumbNail", nspmgrCharts).InnerText
                    Else
                        strStandardPath = Globals.ThisAddIn.myHelpers.getApplicationPath() & My.Resources.chartsLibraryPath
                        pictureBox.ImageLocation = strStandardPath & "\" & node.SelectSingleNode("qs:thumbNail", nspmgrCharts).InnerText
                    End If
                    AddHandler pictureBox.Click, AddressOf Me.clickOnPicture
                    ' The full version and the first thumbnail get no overlay; every other
                    ' thumbnail gets a transparent label covering it with the trial text, and both
                    ' branches set the same tooltip.
                    If mVersion = "full" Or i = 0 Then
                        ToolTip1.SetToolTip(pictureBox, node.SelectSingleNode("qs:objectTitle", nspmgrCharts).InnerText)
                    Else
                        ToolTip1.SetToolTip(pictureBox, node.SelectSingleNode("qs:objectTitle", nspmgrCharts).InnerText)
                        Dim lab As New Label
                        lab.Width = pictureBox.Width
                        lab.Height = pictureBox.Height
                        lab.Text = My.Resources.inTrialVersionDeactivatedText
                        lab.BackColor = Color.Transparent
                        lab.ForeColor = My.Settings().labelForDisabledThumbnailsColor
                        pictureBox.Controls.Add(lab)
                    End If
                    panelCharts.Controls.Add(pictureBox)
                    ' Only incremented on success, so a node missing a child element is skipped
                    ' without leaving a gap in the grid.
                    i += 1
                    panelCharts.Refresh()
                Catch ex As Exception
                End Try
            Next
            'Add Frame around first picture and select that one
            Dim pct1 As PictureBox = TryCast(panelCharts.Controls.Item(0), PictureBox)
            selectedPicture = pct1
            ' Starting at Left-2, the 105-pixel frame spans -2 to 103 around a 0–100 picture,
            ' showing 2 pixels of border left/top and 3 right/bottom.
            picFrame.Width = 105
            picFrame.Height = 105
            picFrame.BackColor = Color.DarkBlue
            picFrame.Left = pct1.Left - 2
            picFrame.Top = pct1.Top - 2
            picFrame.SendToBack()
            ' Added last, the frame sits at the back of the z-order, so the pictures paint over
            ' its middle.
            panelCharts.Controls.Add(picFrame)
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch exNext As Exception
            End Try
        Finally
            treeCategories.Focus()

        End Try
    End Sub

    ''' <summary>
    ''' Handle the click event of one the thumbnail images
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub clickOnPicture(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' In other versions clicks are ignored, so the selection stays on the first picture,
            ' the only one without an overlay.
            If mVersion = "full" Then
                Dim pct As PictureBox = CType(sender, PictureBox)
                picFrame.Left = pct.Left - 2
                picFrame.Top = pct.Top - 2
                selectedPicture = pct
            End If
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch exNext As Exception
            End Try
        Finally
            treeCategories.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Change Size of panel according to the size of the parent control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub taskPaneCharts_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' The panel takes the height left under the tree minus 10; a 600-pixel pane with a
            ' 200-pixel tree gives 390.
            panelCharts.Height = Me.Height - treeCategories.Height - 10
            treeCategories.Focus()
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch exNext As Exception
            End Try
        End Try


    End Sub

    Private Sub treeCategories_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeCategories.AfterSelect
        Dim selCategory As String = ""
        Dim tv As TreeView = TryCast(sender, TreeView)
        ' Stored before loading so that btnInsert_Click can restore this node afterwards.
        Globals.ThisAddIn.trnSelected = tv.SelectedNode
        selCategory = tv.SelectedNode.Text()
        loadPictures(selCategory)
    End Sub

    ''' <summary>
    ''' Handle the click event of the insert button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        Try
            Dim selection As PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            ' If shapes are selected, stop when the selection contains a chart
            If selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                If selection.ShapeRange.HasChart = MsoTriState.msoTrue Then
                    Dim intChoice As MsgBoxResult = MsgBox(My.Resources.msgChartSelected, MsgBoxStyle.Exclamation)
                    Return
                End If
            End If
            insert()
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch exNext As Exception
            End Try
        Finally
            ' Runs even after the early Return, because Finally always executes.
            Globals.ThisAddIn.myHelpers.registerUndo()
            If Globals.ThisAddIn.trnSelected IsNot Nothing Then
                treeCategories.SelectedNode = Globals.ThisAddIn.trnSelected
                treeCategories.Focus()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Copy the chart from source to the current slide
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub insert()
        ' Does nothing when no presentation is active.
        If Globals.ThisAddIn.myHelpers.checkForActivePresentation() Then
            Try
                Dim strApplicationPath As String
                Dim pptLoc As String = ""
                Dim sldNr As Integer = 0
                Dim slds As PowerPoint.Slides = Globals.ThisAddIn.Application.ActivePresentation.Slides

                If Not selectedPicture Is Nothing Then
                    ' Splits at the last "###"; the text after it must parse as an integer, or
                    ' CInt throws and the error is logged.
                    Dim index As Integer = selectedPicture.Tag.ToString().LastIndexOf("###")
                    pptLoc = selectedPicture.Tag.ToString().Substring(0, index)
                    sldNr = CInt(selectedPicture.Tag.ToString().Substring(index + 3))
                End If
                ' For strings, > "" holds for any non-empty value; with no selection both stay at
                ' their defaults and nothing is pasted.
                If pptLoc > "" And sldNr > 0 Then
                    If pptLoc.ToUpper.Contains(My.Resources.corporateAlsaLinFolder.ToUpper) Then
                        strApplicationPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                    Else
                        strApplicationPath = Globals.ThisAddIn.myHelpers.getApplicationPath() & My.Resources.chartsLibraryPath
                    End If
                    ' Opened read-only, untitled and without a window, so the source is never
                    ' shown or modified.
                    Dim srcPresentation As PowerPoint.Presentation = Globals.ThisAddIn.Application.Presentations.Open( _
                        strApplicationPath & "\" & pptLoc, MsoTriState.msoTrue, MsoTriState.msoTrue, MsoTriState.msoFalse)
                    Try
                    ' Every chart shape on the slide is copied and pasted separately.
                    For Each shp As PowerPoint.Shape In srcPresentation.Slides.Item(sldNr).Shapes
                        If shp.HasChart = MsoTriState.msoTrue Then
                            shp.Copy()
                            System.Windows.Forms.Application.DoEvents()
                            Dim v As PowerPoint.View = Globals.ThisAddIn.Application.ActiveWindow.View
                            ' Pasting targets the slide view; in other views the first slide-view
                            ' pane is activated first, and if none exists that shape is not
                            ' pasted.
                            If v.Type = PowerPoint.PpViewType.ppViewSlide Then
                                Globals.ThisAddIn.Application.ActiveWindow.View.Paste()
                                System.Windows.Forms.Application.DoEvents()
                            Else
                                For Each pn As PowerPoint.Pane In Globals.ThisAddIn.Application.ActiveWindow.Panes
                                    If pn.ViewType = PowerPoint.PpViewType.ppViewSlide Then
                                        pn.Activate()
                                        Globals.ThisAddIn.Application.ActiveWindow.View.Paste()
                                        System.Windows.Forms.Application.DoEvents()
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                    Next
                    Finally
                        ' Closes the hidden source presentation even when copying or pasting
                        ' fails.
                        srcPresentation.Close()
                    End Try
                End If
            Catch ex As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch exNext As Exception
                End Try
            End Try
        End If
    End Sub

    Private Sub selectedPicture_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles selectedPicture.DoubleClick
        ' Only the currently selected picture raises this, and it inserts exactly as the button
        ' does; the arguments are unused, so Nothing is passed.
        btnInsert_Click(Nothing, Nothing)
    End Sub
End Class

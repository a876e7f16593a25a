' Captures the shapes selected in the active PowerPoint window into a personal object library and
' records each capture in an XML catalogue. The library presentation in the user's documents
' folder receives two pasted copies of the selection. One copy is scaled, exported as a small PNG
' preview and then deleted; the other stays as a slide. The constructor takes the catalogue
' document, namespace URI and namespace manager, builds the culture-specific query prefix and
' fills the category list. The category and tooltip handlers edit the same in-memory document; new
' categories are saved when the combo box loses focus, and btnTakeUp saves the catalogue again
' after adding the object.
Imports System.Xml
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.PowerPoint

Public Class addObjectToMyObjects

    ''' <summary>
    ''' Catalogue document passed in by the caller; every handler reads and changes this same
    ''' instance in place.
    ''' </summary>
    Private mXmlMyObjects As Xml.XmlDocument

    Private mNameSpaceUri As String
    ''' <summary>
    ''' Every query below uses the "qs" prefix, so this manager must map "qs" to the catalogue
    ''' namespace.
    ''' </summary>
    Private mNspmgr As Xml.XmlNamespaceManager
    Private queryStart As String
    Private cultureName As String

    Public Sub New(ByVal xmlDoc As Xml.XmlDocument, ByVal nameSpaceUri As String, ByVal nspmgr As Xml.XmlNamespaceManager)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        mNameSpaceUri = nameSpaceUri
        mXmlMyObjects = xmlDoc
        mNspmgr = nspmgr
        cultureName = Globals.ThisAddIn.legacyTemplateCulture.TwoLetterISOLanguageName
        queryStart = "*//qs:" & cultureName
        ' Runs last because filling the list needs queryStart and the document set above.
        actualizeCboAndLst()
    End Sub

    ''' <summary>
    ''' XPath 1.0 string literals have no escape for quotes. Text without an apostrophe is
    ''' single-quoted, text with an apostrophe but no double quote is double-quoted, and otherwise
    ''' the text is split at each apostrophe and rejoined with concat. For example, a'b"c becomes
    ''' concat('a', "'", 'b"c'), and Nothing becomes ''.
    ''' </summary>
    Friend Shared Function toXPathLiteral(ByVal value As String) As String
        If value Is Nothing Then value = ""
        If Not value.Contains("'") Then Return "'" & value & "'"
        If Not value.Contains("""") Then Return """" & value & """"
        Return "concat('" & value.Replace("'", "', ""'"", '") & "')"
    End Function

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnTakeUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTakeUp.Click
        ' Starts as Nothing so the Finally block closes the library presentation only if one was
        ' actually created or opened.
        Dim pres As Presentation = Nothing
        Dim pExp As Presentation

        Dim objLib As String
        Try
            objLib = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & My.Resources.myAlsaLinFolder & "\" & My.Resources.myObjectsFolder
            ' Without an active presentation, or without a shape selection, nothing is captured,
            ' but Finally still refreshes the ribbon and closes the form.
            If Globals.ThisAddIn.myHelpers.checkForActivePresentation Then
                pExp = Globals.ThisAddIn.Application.ActivePresentation

                With Globals.ThisAddIn.Application.ActiveWindow.Selection
                    If .Type = PpSelectionType.ppSelectionShapes Then
                        Dim shps As ShapeRange = .ShapeRange()

                        With New System.IO.FileInfo(objLib & "\" & My.Resources.myObjectsPresentationName)
                            If Not .Exists Then
                                ' A missing library presentation is created without a window,
                                ' given the add-in template and one slide, and saved under the
                                ' library path before use.
                                pres = Globals.ThisAddIn.Application.Presentations.Add(MsoTriState.msoFalse)
                                pres.ApplyTemplate(Globals.ThisAddIn.myHelpers.getApplicationPath & My.Resources.templateFullName)
                                pres.Slides.AddSlide(1, pres.SlideMaster.CustomLayouts.Item(1))
                                pres.SaveAs(.FullName, PpSaveAsFileType.ppSaveAsDefault)
                            Else
                                ' An existing library is opened read-write, untitled = false, and
                                ' without a window.
                                pres = Globals.ThisAddIn.Application.Presentations.Open(.FullName, MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoFalse)
                            End If
                        End With

                        If Not pres Is Nothing Then

                            Dim myObjects As XmlNode
                            Dim objGuid As String = System.Guid.NewGuid.ToString
                            Dim ratio As Single
                            Dim myShapeRange As ShapeRange
                            Dim myObjLeft As Single
                            Dim myObjTop As Single
                            Dim myShape As Shape
                            Dim myGrp As Shape
                            Dim oldh As Single
                            Dim oldw As Single
                            Dim sldLayoutBlank As Slide = Nothing
                            Dim sldLayoutThumb As Slide
                            ' Temporary preview slide; slides are always inserted at position 1.
                            sldLayoutBlank = pres.Slides.Add(1, PpSlideLayout.ppLayoutBlank)

                            myShapeRange = Nothing
                            shps.Copy()
                            ' Pending messages are processed between copying and pasting through
                            ' the clipboard, and again after the paste.
                            System.Windows.Forms.Application.DoEvents()
                            myShapeRange = sldLayoutBlank.Shapes.Paste()
                            System.Windows.Forms.Application.DoEvents()

                            ' Several pasted shapes are grouped so that scaling and centring treat
                            ' them as one shape.
                            If myShapeRange.Count > 1 Then
                                myGrp = myShapeRange.Group
                            Else
                                myGrp = myShapeRange.Item(1)
                            End If
                            myGrp.LockAspectRatio = MsoTriState.msoFalse

                            oldh = myGrp.Height
                            oldw = myGrp.Width

                            myObjTop = sldLayoutBlank.Master.Height
                            myObjLeft = sldLayoutBlank.Master.Width

                            ' The longer side is scaled to 90% of the matching slide dimension.
                            ' For example, on a 720-point-wide slide a 200×100 shape gets ratio
                            ' 720/200*0.9 = 3.24 and becomes 648×324.
                            If oldw > oldh Then
                                ratio = myObjLeft / myGrp.Width * 0.9
                            Else
                                ratio = myObjTop / myGrp.Height * 0.9
                            End If

                            myGrp.Width = myGrp.Width * ratio
                            myGrp.Height = myGrp.Height * ratio

                            ' Centres the scaled shape: top is half the slide height minus half
                            ' the shape height, and left is computed the same way from the widths.
                            myGrp.Top = myObjTop / 2 - (myGrp.Height / 2)
                            myGrp.Left = myObjLeft / 2 - (myGrp.Width / 2)

                            ' Font sizes are multiplied by the same ratio so the text keeps its
                            ' proportion to the enlarged or shrunk shape.
                            If (myGrp.HasTextFrame = MsoTriState.msoTrue AndAlso myGrp.TextFrame.HasText = MsoTriState.msoTrue) Then
                                myGrp.TextFrame.TextRange.Font.Size = myGrp.TextFrame.TextRange.Font.Size * ratio
                            End If

                            ' For a group, the text of each member shape is scaled separately.
                            If myGrp.Type = MsoShapeType.msoGroup Then
                                For Each myShape In myGrp.GroupItems
                                    If (myShape.HasTextFrame = MsoTriState.msoTrue AndAlso myShape.TextFrame.HasText = MsoTriState.msoTrue) Then
                                        myShape.TextFrame.TextRange.Font.Size = myShape.TextFrame.TextRange.Font.Size * ratio
                                    End If
                                Next
                            End If
                            ' Master background and master shapes are hidden so the exported image
                            ' shows only the pasted object.
                            sldLayoutBlank.FollowMasterBackground = MsoTriState.msoFalse
                            sldLayoutBlank.DisplayMasterShapes = MsoTriState.msoFalse
                            ' Exports the slide as a 72×54 pixel PNG named with the same GUID that
                            ' is later recorded in qs:thumbNail.
                            sldLayoutBlank.Export(objLib & "\" & objGuid & ".png", "PNG", 72, 54)

                            ' Only the preview image is kept; the scaled slide is removed.
                            sldLayoutBlank.Delete()
                            System.Windows.Forms.Application.DoEvents()

                            sldLayoutThumb = Nothing
                            ' The second paste is left at its original size and position; this
                            ' slide is the stored object.
                            shps.Copy()
                            System.Windows.Forms.Application.DoEvents()
                            sldLayoutThumb = pres.Slides.Add(1, PpSlideLayout.ppLayoutBlank)
                            sldLayoutThumb.Shapes.Paste()
                            System.Windows.Forms.Application.DoEvents()

                            ' If the culture section has no qs:objects node, no entry is written,
                            ' but both files are still saved below.
                            myObjects = mXmlMyObjects.SelectSingleNode(queryStart & "/qs:objects", mNspmgr)
                            If Not myObjects Is Nothing Then
                                Dim newObject As XmlNode = mXmlMyObjects.CreateNode(Xml.XmlNodeType.Element, "qs:object", mNameSpaceUri)

                                Dim objPresentationName As XmlNode = mXmlMyObjects.CreateNode(Xml.XmlNodeType.Element, "qs:presentationName", mNameSpaceUri)
                                ' Paths are stored relative to the documents folder, unlike
                                ' objLib, which is absolute.
                                objPresentationName.InnerText = My.Resources.myAlsaLinFolder & "\" & My.Resources.myObjectsFolder & "\" & My.Resources.myObjectsPresentationName
                                newObject.AppendChild(objPresentationName)

                                Dim objCategory As XmlNode = mXmlMyObjects.CreateNode(Xml.XmlNodeType.Element, "qs:category", mNameSpaceUri)
                                ' The category is found by caption but recorded by its qs:name. A
                                ' typed new caption is added to the catalogue by
                                ' cboCategories_LostFocus when focus leaves the box.
                                Dim objCapt As XmlNode = mXmlMyObjects.SelectSingleNode(queryStart & "/qs:categories/qs:category[qs:caption=" & toXPathLiteral(cboCategories.Text.ToString) & "]", mNspmgr)
                                objCategory.InnerText = objCapt.SelectSingleNode("qs:name", mNspmgr).InnerText
                                newObject.AppendChild(objCategory)

                                Dim objTitle As XmlNode = mXmlMyObjects.CreateNode(Xml.XmlNodeType.Element, "qs:objectTitle", mNameSpaceUri)
                                objTitle.InnerText = txtCaption.Text
                                newObject.AppendChild(objTitle)

                                Dim objSlideNumber As XmlNode = mXmlMyObjects.CreateNode(Xml.XmlNodeType.Element, "qs:slideNumber", mNameSpaceUri)
                                ' SlideID is recorded rather than the position because every new
                                ' slide is inserted at position 1, which shifts the positions of
                                ' earlier slides.
                                objSlideNumber.InnerText = (sldLayoutThumb.SlideID).ToString
                                newObject.AppendChild(objSlideNumber)

                                Dim objTHBNAIL As XmlNode = mXmlMyObjects.CreateNode(Xml.XmlNodeType.Element, "qs:thumbNail", mNameSpaceUri)
                                objTHBNAIL.InnerText = My.Resources.myAlsaLinFolder & "\" & My.Resources.myObjectsFolder & "\" & objGuid & ".png"
                                newObject.AppendChild(objTHBNAIL)

                                myObjects.AppendChild(newObject)

                            End If

                            pres.Save()
                            ' The catalogue is written to the same library folder as the
                            ' presentation and preview.
                            mXmlMyObjects.Save(objLib & "\" & My.Resources.myObjectsXMLDoc)

                        End If

                    End If
                End With

            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            ' Runs on success and on failure: refreshes the ribbon menu, closes the library
            ' presentation if one was opened, and closes the form.
            Globals.ThisAddIn.myRibbon.ribbon.InvalidateControl("myFormsMenu")
            If Not pres Is Nothing Then
                pres.Close()
            End If
            Me.Close()
        End Try

    End Sub

    Private Sub cboCategories_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboCategories.SelectedIndexChanged
        Try
            Dim objCapt As XmlNode = mXmlMyObjects.SelectSingleNode(queryStart & "/*/qs:category[qs:caption=" & toXPathLiteral(cboCategories.Text) & "]", mNspmgr)
            If Not objCapt Is Nothing Then
                ' A category without qs:toolTip makes this line throw, and the Catch then clears
                ' the box.
                txtToolTip.Text = objCapt.SelectSingleNode("qs:toolTip", mNspmgr).InnerText
            Else
                txtToolTip.Text = ""
            End If
        Catch ex As Exception
            txtToolTip.Text = ""
        End Try

    End Sub

    Private Sub cboCategories_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategories.TextChanged
        Try
            ' Each side is true for any non-empty trimmed text, so the button is enabled only when
            ' both the category and the caption are non-blank.
            btnTakeUp.Enabled = (cboCategories.Text.Trim > "") And (txtCaption.Text.Trim > "")
            txtToolTip.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the tooltip of a known caption. For a new non-empty caption it appends a category to
    ''' the catalogue and saves the file at once.
    ''' </summary>
    Private Sub cboCategories_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cboCategories.LostFocus
        Try
            Dim objCapt As XmlNode = mXmlMyObjects.SelectSingleNode(queryStart & "/*/qs:category[qs:caption=" & toXPathLiteral(cboCategories.Text) & "]", mNspmgr)
            If Not objCapt Is Nothing Then
                txtToolTip.Text = objCapt.SelectSingleNode("qs:toolTip", mNspmgr).InnerText
            Else
                ' Because the box is cleared here, the new category's qs:toolTip starts empty;
                ' txtToolTip_LostFocus can fill it afterwards.
                txtToolTip.Text = ""
                If cboCategories.Text > "" Then

                    Dim objCategory As XmlNode = mXmlMyObjects.CreateNode(Xml.XmlNodeType.Element, "qs:category", mNameSpaceUri)

                    Dim objName As XmlNode = mXmlMyObjects.CreateNode(Xml.XmlNodeType.Element, "qs:name", mNameSpaceUri)
                    Dim tmpGUID As String = System.Guid.NewGuid.ToString
                    ' The internal name is "c" followed by the 32 hex digits of a new GUID without
                    ' hyphens. btnTakeUp records this name, not the caption.
                    tmpGUID = "c" & tmpGUID.Replace("-", "")
                    objName.InnerText = tmpGUID

                    Dim objCapt2 As XmlNode = mXmlMyObjects.CreateNode(Xml.XmlNodeType.Element, "qs:caption", mNameSpaceUri)
                    objCapt2.InnerText = cboCategories.Text

                    Dim objToolTip As XmlNode = mXmlMyObjects.CreateNode(Xml.XmlNodeType.Element, "qs:toolTip", mNameSpaceUri)
                    objToolTip.InnerText = txtToolTip.Text

                    objCategory.AppendChild(objName)
                    objCategory.AppendChild(objCapt2)
                    objCategory.AppendChild(objToolTip)

                    Dim objCategories As XmlNode = mXmlMyObjects.SelectSingleNode(queryStart & "/qs:categories", mNspmgr)
                    ' If the culture section lacks qs:categories, this throws and the Catch only
                    ' clears the tooltip, so nothing is added or saved.
                    objCategories.AppendChild(objCategory)
                    mXmlMyObjects.Save(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & My.Resources.myAlsaLinFolder & "\" & My.Resources.myObjectsFolder & "\" & My.Resources.myObjectsXMLDoc)
                End If
            End If
        Catch ex As Exception
            txtToolTip.Text = ""
        End Try

    End Sub

    Private Sub txtCaption_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCaption.TextChanged
        Try
            btnTakeUp.Enabled = (cboCategories.Text.Trim > "") And (txtCaption.Text.Trim > "")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Changes the matching category's tooltip only in memory; it reaches disk on the next save by
    ''' cboCategories_LostFocus or btnTakeUp.
    ''' </summary>
    Private Sub txtToolTip_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtToolTip.LostFocus
        Try
            Dim objCapt As XmlNode = mXmlMyObjects.SelectSingleNode(queryStart & "/*/qs:category[qs:caption=" & toXPathLiteral(cboCategories.Text) & "]", mNspmgr)
            If Not objCapt Is Nothing Then
                If cboCategories.Text > "" Then
                    Dim objToolTip As XmlNode = objCapt.SelectSingleNode("qs:toolTip", mNspmgr)
                    objToolTip.InnerText = txtToolTip.Text
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the category list from the catalogue. It skips categories without a caption and the
    ''' one whose caption equals the myObjectsEmptyCategoryCaption resource. Any error is swallowed,
    ''' which leaves the list as far as it was filled.
    ''' </summary>
    Private Sub actualizeCboAndLst()

        Try
            cboCategories.Items.Clear()

            ' Clearing the text leaves no category chosen, so btnTakeUp stays disabled until both
            ' fields are filled.
            cboCategories.Text = ""
            For Each objCapt As XmlNode In mXmlMyObjects.SelectNodes(queryStart & "/*/qs:category", mNspmgr)
                Dim legacyObjectCategoryCaptionNode As XmlNode = objCapt.SelectSingleNode("qs:caption", mNspmgr)
                If Not legacyObjectCategoryCaptionNode Is Nothing Then
                    If legacyObjectCategoryCaptionNode.InnerText <> My.Resources.myObjectsEmptyCategoryCaption Then
                        cboCategories.Items.Add(legacyObjectCategoryCaptionNode.InnerText)
                    End If
                End If
            Next
        Catch ex As Exception
        End Try


    End Sub

    Private Sub addObjectToMyObjects_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class

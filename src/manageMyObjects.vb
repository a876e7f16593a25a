Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.PowerPoint

''' <summary>
''' Lists the saved objects of my objects by category. A selected object can be renamed or deleted;
''' a delete also removes its slide from the my-objects presentation and its thumbnail. Each change
''' saves the XML and refreshes the ribbon's menu.
''' </summary>
Public Class manageMyObjects

    Private mXmlMyObjects As XmlDocument
    Private mNameSpaceUri As String
    Private mNspmgr As XmlNamespaceManager
    Private queryStart As String

    Public Sub New(ByVal xmlDoc As XmlDocument, ByVal nameSpaceUri As String, ByVal nspmgr As XmlNamespaceManager)
        InitializeComponent()
        mXmlMyObjects = xmlDoc
        mNameSpaceUri = nameSpaceUri
        mNspmgr = nspmgr
        queryStart = "*//qs:" & Globals.ThisAddIn.legacyTemplateCulture.TwoLetterISOLanguageName
        For Each category As XmlNode In mXmlMyObjects.SelectNodes(queryStart & "/qs:categories/qs:category", mNspmgr)
            lstCategories.Items.Add(category.SelectSingleNode("qs:caption", mNspmgr).InnerText)
        Next
        ' Setting SelectedIndex raises lstCategories_SelectedIndexChanged, which fills the object
        ' list for the first category.
        If lstCategories.Items.Count > 0 Then lstCategories.SelectedIndex = 0
    End Sub

    Private ReadOnly Property myObjectsFolder() As String
        Get
            Return My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & My.Resources.myAlsaLinFolder & "\" & My.Resources.myObjectsFolder
        End Get
    End Property

    ''' <summary>The object nodes of the selected category, in file order.</summary>
    Private Function objectsOfCategory() As XmlNodeList
        ' Apostrophes are removed so the caption fits inside the quoted XPath literal. If no
        ' category matches, name stays empty and the query looks for objects with an empty
        ' category.
        Dim category As XmlNode = mXmlMyObjects.SelectSingleNode(queryStart & "/qs:categories/qs:category[qs:caption='" & lstCategories.Text.Replace("'", "") & "']", mNspmgr)
        Dim name As String = ""
        If Not category Is Nothing Then name = category.SelectSingleNode("qs:name", mNspmgr).InnerText
        Return mXmlMyObjects.SelectNodes(queryStart & "/qs:objects/qs:object[qs:category='" & name & "']", mNspmgr)
    End Function

    Private Function selectedObject() As XmlNode
        If lstObjects.SelectedIndex < 0 Then Return Nothing
        ' lstObjects is filled from this same query in the same order, so the list index addresses
        ' the matching XML node.
        Return objectsOfCategory().Item(lstObjects.SelectedIndex)
    End Function

    Private Sub lstCategories_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstCategories.SelectedIndexChanged
        lstObjects.Items.Clear()
        For Each objectNode As XmlNode In objectsOfCategory()
            lstObjects.Items.Add(objectNode.SelectSingleNode("qs:objectTitle", mNspmgr).InnerText)
        Next
        txtTitle.Text = ""
        ' After the list is refilled nothing is selected, so the title box and thumbnail are
        ' cleared.
        picThumbNail.ImageLocation = ""
    End Sub

    Private Sub lstObjects_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstObjects.SelectedIndexChanged
        Dim objectNode As XmlNode = selectedObject()
        btnRename.Enabled = Not objectNode Is Nothing
        btnDelete.Enabled = Not objectNode Is Nothing
        If objectNode Is Nothing Then Return
        txtTitle.Text = objectNode.SelectSingleNode("qs:objectTitle", mNspmgr).InnerText
        ' Thumbnail paths are relative to My Documents.
        picThumbNail.ImageLocation = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & objectNode.SelectSingleNode("qs:thumbNail", mNspmgr).InnerText
    End Sub

    Private Sub btnRename_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRename.Click
        Dim objectNode As XmlNode = selectedObject()
        ' A blank or whitespace-only title is ignored, but a title that is accepted is stored
        ' untrimmed.
        If objectNode Is Nothing OrElse txtTitle.Text.Trim = "" Then Return
        objectNode.SelectSingleNode("qs:objectTitle", mNspmgr).InnerText = txtTitle.Text
        ' The item is replaced in place, so list positions stay aligned with the XML nodes.
        lstObjects.Items(lstObjects.SelectedIndex) = txtTitle.Text
        saveMyObjects()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Dim objectNode As XmlNode = selectedObject()
        If objectNode Is Nothing Then Return
        If MsgBox(My.Resources.msgDeleteASlide, MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) <> MsgBoxResult.Yes Then Return
        Try
            ' The slide is found by its SlideID, as addObjectToMyObjects stored it.
            Dim pres As Presentation = Globals.ThisAddIn.Application.Presentations.Open(myObjectsFolder & "\" & My.Resources.myObjectsPresentationName, MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoFalse)
            Try
                ' This inner Try means a missing slide ID still lets the save and the thumbnail
                ' deletion go ahead.
                pres.Slides.FindBySlideID(CInt(objectNode.SelectSingleNode("qs:slideNumber", mNspmgr).InnerText)).Delete()
            Catch ex As Exception
            End Try
            pres.Save()
            pres.Close()
            Dim pic As New IO.FileInfo(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & objectNode.SelectSingleNode("qs:thumbNail", mNspmgr).InnerText)
            If pic.Exists Then pic.Delete()
        Catch ex As Exception
            Try
                ' A failure in the logger is swallowed too, so the handler continues to the XML
                ' update.
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception
            End Try
        End Try
        ' The node is removed even if the file work above failed, because this runs after the
        ' outer Try.
        objectNode.ParentNode.RemoveChild(objectNode)
        ' Removing the list item at the same index keeps the list aligned with the remaining XML
        ' nodes.
        lstObjects.Items.RemoveAt(lstObjects.SelectedIndex)
        saveMyObjects()
    End Sub

    Private Sub saveMyObjects()
        mXmlMyObjects.Save(myObjectsFolder & "\" & My.Resources.myObjectsXMLDoc)
        ' The menu is invalidated after the save, so the ribbon queries it again and shows the
        ' changed list.
        Globals.ThisAddIn.myRibbon.ribbon.InvalidateControl("myFormsMenu")
    End Sub

End Class

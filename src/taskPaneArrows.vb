Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.PowerPoint

''' <summary>
''' Task pane that fills a rectangle with process arrows. The number of arrows, the gap in mm, the
''' font size, the arrow form (1 to 3, shown by the firstArrows, secondArrows and thirdArrows
''' pictures) and the tip angle in degrees are settings, bound to the controls. Insert is enabled
''' by ThisAddIn while the selection is a rectangle.
''' </summary>
Public Class taskPaneArrows

    Private targetRectangle As Shape

    ''' <summary>rectangle: the shape to fill; Nothing takes the selected rectangle at Insert.</summary>
    Public Sub New(ByVal rectangle As Shape)
        InitializeComponent()
        targetRectangle = rectangle
        lblWarning.Text = My.Resources.arrowsInRectangleLabel
        btnInsert.Image = My.Resources.Prozesspfeile_einfuegen
        showArrowForm()
    End Sub

    Private Sub nudForm_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudForm.ValueChanged
        showArrowForm()
    End Sub

    Private Sub showArrowForm()
        Try
            Select Case CInt(nudForm.Value)
                Case 1
                    picForm.Image = My.Resources.firstArrows
                Case 2
                    picForm.Image = My.Resources.secondArrows
                Case Else
                    picForm.Image = My.Resources.thirdArrows
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnInsert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInsert.Click
        Try
            Dim rectangle As Shape = targetRectangle
            If rectangle Is Nothing Then
                rectangle = Globals.ThisAddIn.Application.ActiveWindow.Selection.ShapeRange(1)
            End If
            insertArrows(rectangle)
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Places the arrows side by side inside the rectangle, each as high as the rectangle, with
    ''' the gap between them. Form 1 starts with a pentagon and goes on with chevrons, form 2 has
    ''' chevrons only, form 3 pentagons only. The tip is as deep as the angle gives for the height.
    ''' </summary>
    Private Sub insertArrows(ByVal rectangle As Shape)
        Dim count As Integer = CInt(My.Settings.nudNumberOnInsertArrows)
        Dim gap As Single = CSng(Globals.ThisAddIn.myHelpers.mmToPt(My.Settings.nudDistanceOnInsertArrows))
        Dim arrowWidth As Single = (rectangle.Width - (count - 1) * gap) / count
        Dim tipDepth As Single = CSng(rectangle.Height / 2 / Math.Tan(My.Settings.insertArrowsangleValue * Math.PI / 360))
        Dim shapes As Shapes = CType(rectangle.Parent, Slide).Shapes
        Dim names As New List(Of String)
        For i As Integer = 0 To count - 1
            Dim form As MsoAutoShapeType = MsoAutoShapeType.msoShapeChevron
            If My.Settings.nudAngelOnInsertArrows = 3 OrElse (My.Settings.nudAngelOnInsertArrows = 1 AndAlso i = 0) Then
                form = MsoAutoShapeType.msoShapePentagon
            End If
            Dim arrow As Shape = shapes.AddShape(form, rectangle.Left + i * (arrowWidth + gap), rectangle.Top, arrowWidth, rectangle.Height)
            arrow.Adjustments.Item(1) = Math.Min(tipDepth / rectangle.Height, 1)
            arrow.TextFrame.TextRange.Text = (i + 1).ToString
            arrow.TextFrame.TextRange.Font.Size = My.Settings.nudFontSizeOnInsertArrows
            names.Add(arrow.Name)
        Next
        shapes.Range(names.ToArray).Select()
    End Sub

End Class

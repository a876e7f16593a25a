' Lays out copies of the selected PowerPoint shapes in a row or column. Four direction checkboxes
' pick where copies go, and btnOK stays enabled only while at least one is checked. That rule is
' re-evaluated on load and on each checkbox click. On OK, duplicate copies each selected shape
' once to the clipboard, then pastes it repeatedly onto the same slide and positions each paste
' relative to the original. Any error is written to the add-in's log writer rather than shown, and
' the undo helper runs afterwards whether or not pasting succeeded.
Imports Microsoft.Office.Interop.PowerPoint

Public Class taskPaneDuplicateObjects

    Private Sub duplicateObjects_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Sets the initial OK state from the checkbox values the pane starts with, so OK is
            ' unusable when no direction is preselected.
            btnOK.Enabled = chkBottom.Checked Or chkLeft.Checked Or chkRight.Checked Or chkTop.Checked
        Catch ex As Exception
            Try
                ' The nested Try keeps a failure inside the log writer from escaping the event
                ' handler.
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception
            End Try
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        duplicate()

    End Sub

    Private Sub duplicate()

        ' Nothing happens unless the helper reports an open presentation and the selection
        ' consists of shapes; text or slide selections are ignored silently.
        If Globals.ThisAddIn.myHelpers.checkForActivePresentation Then

            Dim selection As Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection

            If selection.Type = PpSelectionType.ppSelectionShapes Then

                Dim currentSlide As Slide = TryCast(selection.ShapeRange.Parent, Slide)
                ' The factor equals 72 / 25.4, the number of points in a millimetre, so the
                ' spinner value is treated as millimetres.
                Dim points As Double = 2.8346456692913384
                Dim distance As Double = points * Convert.ToDouble(Me.nudDistance.Value)

                Try

                    For Each currentShape As Shape In selection.ShapeRange

                        ' The clipboard holds only the current shape, so every paste in the inner
                        ' loop produces a copy of that one shape.
                        currentShape.Copy()
                        System.Windows.Forms.Application.DoEvents()

                        For I As Integer = 1 To Convert.ToInt32(Me.nudNumber.Value)

                            If chkLeft.Checked = True Then
                                Dim newShapeRange As ShapeRange = currentSlide.Shapes.Paste
                                System.Windows.Forms.Application.DoEvents()
                                newShapeRange.Left = CSng(currentShape.Left - (I * (currentShape.Width + distance)))
                                ' Top is copied from the original so horizontal copies stay on its
                                ' row; the vertical branches below mirror this by fixing Left.
                                newShapeRange.Top = currentShape.Top
                            End If

                            If chkRight.Checked = True Then
                                Dim newShapeRange As ShapeRange = currentSlide.Shapes.Paste
                                System.Windows.Forms.Application.DoEvents()
                                newShapeRange.Left = CSng(currentShape.Left + (I * (currentShape.Width + distance)))
                                newShapeRange.Top = currentShape.Top
                            End If

                            If chkTop.Checked = True Then
                                Dim newShapeRange As ShapeRange = currentSlide.Shapes.Paste
                                System.Windows.Forms.Application.DoEvents()
                                newShapeRange.Top = CSng(currentShape.Top - (I * (currentShape.Height + distance)))
                                newShapeRange.Left = currentShape.Left
                            End If

                            If chkBottom.Checked = True Then
                                Dim newShapeRange As ShapeRange = currentSlide.Shapes.Paste
                                System.Windows.Forms.Application.DoEvents()
                                newShapeRange.Top = CSng(currentShape.Top + (I * (currentShape.Height + distance)))
                                newShapeRange.Left = currentShape.Left
                            End If

                        Next

                    Next

                Catch ex As Exception
                    Try
                        Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
                    Catch ex2 As Exception
                    End Try
                Finally
                    ' Runs even after an exception, so pastes made before the failure are still
                    ' registered with the undo helper.
                    Globals.ThisAddIn.myHelpers.registerUndo()
                End Try

            End If

        End If

    End Sub

    ''' <summary>
    ''' Same enabling rule as on load: OK is enabled only while at least one direction is checked.
    ''' </summary>
    Private Sub chkBottom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBottom.Click
        Try
            btnOK.Enabled = chkBottom.Checked Or chkLeft.Checked Or chkRight.Checked Or chkTop.Checked
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception
            End Try
        End Try
    End Sub

    Private Sub chkLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLeft.Click
        Try
            btnOK.Enabled = chkBottom.Checked Or chkLeft.Checked Or chkRight.Checked Or chkTop.Checked
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception
            End Try
        End Try
    End Sub

    Private Sub chkRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRight.Click
        Try
            btnOK.Enabled = chkBottom.Checked Or chkLeft.Checked Or chkRight.Checked Or chkTop.Checked
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception
            End Try
        End Try
    End Sub

    Private Sub chkTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTop.Click
        Try
            btnOK.Enabled = chkBottom.Checked Or chkLeft.Checked Or chkRight.Checked Or chkTop.Checked
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception
            End Try
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Cancel only hides the custom task pane; the selection and the settings are left as they
        ' are.
        Globals.ThisAddIn.ctpDuplicateShapes.Visible = False
    End Sub

End Class

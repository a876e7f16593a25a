''' <summary>
''' Dialog whose OK button closes it; on closing, the add-in's warningState becomes the opposite of
''' CheckBox1, and any errors are ignored.
''' </summary>
Public Class designWarning

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub designWarning_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Globals.ThisAddIn.warningState = Not CheckBox1.Checked
        Catch ex As Exception
        End Try
    End Sub
End Class

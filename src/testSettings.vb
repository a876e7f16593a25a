''' <summary>
''' Dialog that shows three user settings in a checkbox and option controls when it opens, writes
''' them back and saves when Button2 is clicked, and closes without saving when Button1 is clicked.
''' </summary>
Public Class testSettings

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    Me.Close()
  End Sub

  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    Try
      If radSync.Checked = True Then
        My.Settings.loadPresentationsAsync = False
      Else
        My.Settings.loadPresentationsAsync = True
      End If
      ' This block sets the same setting the radSync block just set, so the stored async flag ends
      ' up following radAsync alone.
      If radAsync.Checked = True Then
        My.Settings.loadPresentationsAsync = True
      Else
        My.Settings.loadPresentationsAsync = False
      End If
      If radDontLoad.Checked = True Then
        My.Settings.dontLoadPresentations = True
      Else
        My.Settings.dontLoadPresentations = False
      End If
      If chkUpdate.Checked = True Then
        My.Settings.askForUpdates = True
      Else
        My.Settings.askForUpdates = False
      End If
      ' Without Save, the new values would last only for the current run.
      My.Settings.Save()
    Catch ex As Exception
      MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      ' Closes even when saving throws; the error is shown first.
      Me.Close()
    End Try
  End Sub

  Private Sub testSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      chkUpdate.Checked = My.Settings.askForUpdates
      radAsync.Checked = My.Settings.loadPresentationsAsync
      ' radSync always gets the opposite of radAsync, so the two show the stored mode between
      ' them.
      radSync.Checked = Not My.Settings.loadPresentationsAsync
      ' If loading fails, the exception is ignored and controls keep their designer defaults.
      radDontLoad.Checked = My.Settings.dontLoadPresentations
    Catch ex As Exception

    End Try
  End Sub
End Class

''' <summary>
''' The add-in's shared entry points. ThisAddIn publishes itself in Initialize and the factory in
''' its constructor; every form and the ribbon reach the host through them.
''' </summary>
Friend NotInheritable Class Globals

    Private Sub New()
    End Sub

    Friend Shared ThisAddIn As ThisAddIn

    Friend Shared Factory As Global.Microsoft.Office.Tools.Factory

End Class

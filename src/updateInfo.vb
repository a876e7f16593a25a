''' <summary>
''' Tells that a newer version is published and opens its download address in the browser.
''' </summary>
Public Class updateInfo

    Private downloadUrl As String

    Public Sub New(ByVal url As String)
        InitializeComponent()
        downloadUrl = url
        lnkDownload.Text = url
    End Sub

    Private Sub lnkDownload_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkDownload.LinkClicked
        Try
            Process.Start(downloadUrl)
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception
            End Try
        End Try
        Me.Close()
    End Sub

End Class

''' <summary>
''' Sets the current thread's UI culture from a saved culture setting when the form is constructed,
''' and clears the first-run setting the first time the form closes so later closes skip that block.
''' </summary>
Public NotInheritable Class startup

    Public Sub New()

        InitializeComponent()

        ' Set TemplateCulture
        Try
            Dim templateCulture As New Globalization.CultureInfo(My.Settings.legacyCurrentTemplateCulture)
            ' Only the UI culture changes, so resource lookup follows the setting while number and
            ' date formatting keep the thread's current culture.
            System.Threading.Thread.CurrentThread.CurrentUICulture = templateCulture
        Catch ex As Exception
            ' Error setting Culture, ignore we can use the Off Template Default Culture
        End Try

    End Sub

    Private Sub startup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If My.Settings.firstRun Then

            Try

                ' Do Nothing

            Catch ex As Exception

                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
                Catch exInner As Exception
                    ' Do Nothing
                End Try

            Finally

                ' Placed in Finally so the flag is cleared even if the Try body or the logging
                ' throws.
                My.Settings.firstRun = False

            End Try

        End If

    End Sub

End Class

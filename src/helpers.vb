' Utility methods for the add-in: finding the assembly's folder, running a presentation macro,
' converting millimetres to points, and checking that a presentation is open and uses the expected
' design. Most methods catch their own errors and return Nothing or False instead of throwing.
Imports Microsoft.Office.Interop

Public Class helpers

    Public Function getApplicationPath() As String
        Try
            'How to get the app running directory of a VSTO app
            Dim myAssemblyCodebase As String = Reflection.Assembly.GetExecutingAssembly().CodeBase
            Dim appPath As String
            appPath = myAssemblyCodebase.Substring(0, myAssemblyCodebase.LastIndexOf("/"))
            appPath = New Uri(appPath).LocalPath
            appPath = appPath.Replace("/", "\")
            Return appPath
        Catch ex As Exception
            Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Return Nothing
        End Try


    End Function


    Public Sub registerUndo()
        ' on undo the code will be automatically revoked in order to avoid breaks
        Try
            Dim dummy As Object() = {}
            ' Application.Run calls modTest.dummy in the presentation held by
            ' standardPresentation, qualified by that presentation's name; the empty array passes
            ' no arguments.
            Globals.ThisAddIn.Application.Run(Globals.ThisAddIn.standardPresentation.Name & "!modTest.dummy", dummy)
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch newEx As Exception
            End Try
        End Try

    End Sub

    Public Function mmToPt(ByVal value As Double) As Single
        ' 360000 EMU per centimetre divided by 12700 EMU per point gives points per centimetre,
        ' and dividing by 10 gives points per millimetre, so 10 mm gives 28.35 pt.
        Return CSng((value * 360000 / 12700) / 10)
    End Function

    Public Function getVersion() As String
        Return ""
    End Function

    Public Function getDecryptedValue() As String
        Dim code As New qsEncoder
        Dim test As String = code.decrypt(My.Settings.value)
        Return test
    End Function

    Public Function checkForActivePresentation() As Boolean
        'no presentation opened yet
        Dim tmpPres As PowerPoint.Presentation = Nothing
        Try
            ' Reading ActivePresentation can throw when no presentation is open, so both an
            ' exception and Nothing give False.
            tmpPres = Globals.ThisAddIn.Application.ActivePresentation
        Catch ex As Exception
            'no active presentation
        End Try
        If tmpPres Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Function checkForCorrectTemplate(ByVal pres As PowerPoint.Presentation) As Boolean
        Try
            Dim returnValue As Boolean = False
            ' The design name must exactly equal the designName resource; any error reading the
            ' master, such as pres being Nothing, also yields False.
            If pres.SlideMaster.Design.Name = My.Resources.designName Then
                returnValue = True
            End If
            Return returnValue
        Catch ex As Exception
            Return False
        End Try

    End Function

End Class

''' <summary>The installer's after-install action, run by Mono's installutil on FenneRix.dll as setup runs it.</summary>
Public Class InstallerTests

    ''' <summary>
    ''' Mono's installutil on FenneRix.dll in its build folder (not xunit's shadow copy), named relative
    ''' to it since installutil reads an argument starting with "/" as an option; Temp at tmp.
    ''' </summary>
    Private Shared Sub InstallWithTempAt(ByVal tmp As String)
        ' installutil.exe is looked up in the runtime's own folder, the one holding the core
        ' library.
        Dim installUtil As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Object).Assembly.Location), "installutil.exe")
        Dim start As New ProcessStartInfo("mono", """" & installUtil & """ FenneRix.dll") With {
            .WorkingDirectory = IO.Path.GetDirectoryName(New Uri(GetType(FenneRix.preInstaller).Assembly.CodeBase).LocalPath),
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        ' Setting TMPDIR points the installer's Temp path at tmp.
        start.EnvironmentVariables("TMPDIR") = tmp
        Using run As Process = Process.Start(start)
            ' Both streams are read to the end before waiting, so the output is available for the
            ' assert message.
            Dim output As String = run.StandardOutput.ReadToEnd() & run.StandardError.ReadToEnd()
            run.WaitForExit()
            ' A zero exit code alone is not enough: the output must also show that OnAfterInstall
            ' ran.
            Assert.True(run.ExitCode = 0 AndAlso output.Contains("OnAfterInstall"), output)
        End Using
    End Sub

    <Fact>
    Public Sub InstallAddsTheSettingsSectionsToEachAlsaLinUserConfigOnce()
        ' A GUID keeps each run's tree separate.
        Dim root As String = IO.Path.Combine(IO.Path.GetTempPath(), "installer-" & Guid.NewGuid().ToString("N"))
        Dim company As String = IO.Path.Combine(root, "Microsoft_Corporation")
        Dim plain As String = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbLf & "<configuration><userSettings /></configuration>"
        ' Targets are user.config files in folders whose names start with "AlsaLin", under
        ' different version folders.
        Dim targets() As String = {IO.Path.Combine(company, "AlsaLin_Url_a1", "1.0.0.0", "user.config"), IO.Path.Combine(company, "AlsaLin.exe_Url_b2", "2.0.0.0", "user.config")}
        ' Others cover a folder with another name and a differently named file in an AlsaLin
        ' folder; both must stay byte for byte unchanged.
        Dim others() As String = {IO.Path.Combine(company, "Other_Url_c3", "1.0.0.0", "user.config"), IO.Path.Combine(company, "AlsaLin_Url_a1", "1.0.0.0", "other.config")}
        For Each file As String In targets.Concat(others)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
            IO.File.WriteAllText(file, plain)
        Next
        ' tmp sits inside root, next to the company folder.
        Dim tmp As String = IO.Directory.CreateDirectory(IO.Path.Combine(root, "tmp")).FullName
        Try
            InstallWithTempAt(tmp)
            For Each file As String In targets
                Dim first As XElement = XDocument.Load(file).Root.Elements().First()
                Assert.Equal("configSections", first.Name.LocalName)
                Assert.Equal("userSettings", first.Element("sectionGroup").@name)
                ' Both settings section names are added under the userSettings section group.
                Assert.Equal({"FenneRix.My.MySettings", "FenneRix.MySettings"}, first.Element("sectionGroup").Elements("section").Select(Function(e) e.@name))
                Assert.NotNull(XDocument.Load(file).Root.Element("userSettings"))
            Next
            For Each file As String In others
                Assert.Equal(plain, IO.File.ReadAllText(file))
            Next
            Dim installed As List(Of String) = targets.Select(AddressOf IO.File.ReadAllText).ToList()
            ' A second install must leave the files exactly as the first one did, so the sections
            ' are added only once.
            InstallWithTempAt(tmp)
            Assert.Equal(installed, targets.Select(AddressOf IO.File.ReadAllText))
        Finally
            IO.Directory.Delete(root, True)
        End Try
    End Sub
End Class

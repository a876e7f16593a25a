Public Class StartTests
    <Fact>
    Public Sub StartWritesTrialKeyUnpacksTemplatesAndOpensStandards()
        Dim s = Host.Session
        Dim addIn = Host.AddIn
        ' The trial key is the add-in's own, encrypted, for this computer and at most 30 days.
        Assert.NotEqual("Office2007", FenneRix.My.Settings.value)
        Assert.StartsWith("demo#" & Environment.MachineName & "#", addIn.myHelpers.getDecryptedValue())
        Assert.InRange(addIn.globalLicenseDays, 0, 30)
        Dim temp As String = IO.Path.GetTempPath()
        For n As Integer = 1 To 16
            Assert.True(IO.File.Exists(IO.Path.Combine(temp, addIn.slidesPresGuid & "-" & n)), "template " & n)
        Next
        Dim docs As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Assert.True(IO.Directory.Exists(IO.Path.Combine(docs, FenneRix.My.Resources.myAlsaLinFolder, FenneRix.My.Resources.mySlidesFolder)))
        Assert.True(IO.Directory.Exists(IO.Path.Combine(docs, FenneRix.My.Resources.myAlsaLinFolder, FenneRix.My.Resources.myObjectsFolder)))
        Assert.Equal("FenneRixStandards.pptm", addIn.standardPresentation.Name)
        Assert.True(IO.File.Exists(IO.Path.Combine(temp, "qs.log")))
        Assert.Equal("Ribbon_Load", s.CustomUI.Root.@onLoad)
        Assert.NotNull(addIn.myRibbon.ribbon)
    End Sub
End Class

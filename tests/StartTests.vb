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
        ' The add-in's UI language is the one the host started in; Know-how shows in German only.
        Assert.Equal(Globalization.CultureInfo.InstalledUICulture.TwoLetterISOLanguageName = "de", CBool(s.Get("knowHow", "getVisible")))
    End Sub

    ''' <summary>
    ''' A start a month later, in a second domain set up like this one whose clock reads 31 days on:
    ''' the add-in's own trial key has run out, it opens its activator, unpacks no templates and gives
    ''' the host no ribbon.
    ''' </summary>
    <Fact>
    Public Sub StartAfterTheTrialOpensTheActivatorAndGivesNoRibbon()
        Dim template As String = IO.Path.Combine(IO.Path.GetTempPath(), Host.AddIn.slidesPresGuid & "-1")
        Dim written As Date = IO.File.GetLastWriteTimeUtc(template)
        Dim later As AppDomain = AppDomain.CreateDomain(AppDomain.CurrentDomain.FriendlyName, Nothing, AppDomain.CurrentDomain.SetupInformation)
        later.DoCallBack(AddressOf StartAMonthLater)
        Assert.Equal({"activator", "True", "True"}, later.GetData("start"))
        Assert.Equal(written, IO.File.GetLastWriteTimeUtc(template))
        AppDomain.Unload(later)
    End Sub

    Private Shared Sub StartAMonthLater()
        Dim zone As TimeZoneInfo = TimeZoneInfo.CreateCustomTimeZone("later", TimeSpan.Zero, "later", "later")
        GetType(TimeZoneInfo).GetField("_baseUtcOffset", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(zone, TimeSpan.FromDays(31))
        Dim cache As Object = GetType(TimeZoneInfo).GetField("s_cachedData", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        cache.GetType().GetField("_localTimeZone", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(cache, zone)
        Dim shown As New List(Of String)
        Using New DialogAnswer(Function(f)
                                   shown.Add(f.GetType().Name)
                                   Return DialogResult.Cancel
                               End Function)
            Dim s As HostSession = HostSession.Start(IO.Path.GetDirectoryName(GetType(FenneRix.ThisAddIn).Assembly.Location))
            AppDomain.CurrentDomain.SetData("start", {String.Join(" ", shown), CStr(CType(s.AddIn, FenneRix.ThisAddIn).globalLicenseDays < 0), CStr(s.CustomUI Is Nothing)})
        End Using
    End Sub
End Class

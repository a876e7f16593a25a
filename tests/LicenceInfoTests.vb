''' <summary>
''' The licence dialog, the info dialog with its update check, and help, each started from its
''' ribbon button; the vendor's servers are the stand-ins, on loopback ports of this test.
''' </summary>
Public Class LicenceInfoTests

    Private Shared Function LoopbackPrefix() As String
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Return "http://127.0.0.1:" & port & "/"
    End Function

    <Fact>
    Public Sub LicenceDialogShowsTheTrialAndTheServerRefusesATypedKey()
        Dim s = Host.Session
        ' The stored key is kept so the last assertion can show that a key the server refuses is
        ' not written into the settings.
        Dim key As String = FenneRix.My.Settings.value
        Dim state As String = Nothing, status As String = Nothing
        Using server As New LicenceServer(LoopbackPrefix())
            ' The licensing query now goes to the local server, so pressing activate reaches it.
            FenneRix.My.Settings.licensingQueryString = server.Prefix & "license.php"
            ' Every form that opens is passed here. Forms other than the activator get OK. The
            ' activator's licence state is read before activation and its status after, and then
            ' the dialog is cancelled.
            Using New DialogAnswer(Function(f)
                                       Dim dialog = TryCast(f, FenneRix.activator)
                                       If dialog Is Nothing Then Return DialogResult.OK
                                       state = dialog.lblLicensState.Text
                                       dialog.TextBox1.Text = "ABCD-EFGH-1234"
                                       dialog.btnActivate.PerformClick()
                                       status = dialog.lblStatus.Text
                                       Return DialogResult.Cancel
                                   End Function)
                ' The ribbon click shows the dialog modally, so state and status are filled by the
                ' time Click returns.
                s.Click("activation")
            End Using
        End Using
        Assert.Contains(FenneRix.My.Resources.trialVersionName, state)
        Assert.Contains(FenneRix.My.Resources.msgLicenseEnded, status)
        Assert.Equal(key, FenneRix.My.Settings.value)
    End Sub

    <Fact>
    Public Sub InfoDialogShowsVersionAndDaysLeft()
        Dim s = Host.Session
        Dim version As String = Nothing, days As String = Nothing
        Using New DialogAnswer(Function(f)
                                   ' CType rather than TryCast, so if another form opens first the
                                   ' cast throws and the test fails.
                                   Dim dialog = CType(f, FenneRix.info)
                                   version = dialog.lblVersion.Text
                                   days = dialog.lblLicenseDays.Text
                                   Return DialogResult.Cancel
                               End Function)
            s.Click("info")
        End Using
        ' The expected expiry comes from the same stored licence value: it is decrypted, split on
        ' '#', and its third field is parsed as a date.
        Dim expires As Date = CDate(Host.AddIn.myHelpers.getDecryptedValue().Split("#"c)(2))
        Assert.Equal("FenneRix, Version 1.0.0", version)
        ' The expected label is the short days message, a line break, the days from today to
        ' expiry, and then the trial name in parentheses; an expiry ten days ahead ends in "10 ("
        ' plus the trial name and ")".
        Assert.Equal(FenneRix.My.Resources.msgLicenseDaysShort & vbCrLf & DateDiff(DateInterval.Day, Date.Today, expires) & " (" & FenneRix.My.Resources.trialVersionName & ")", days)
    End Sub

    ''' <summary>Clicks info's Update with the server's data file at that version; gives the address updateInfo showed and the texts seen.</summary>
    Private Shared Function UpdateTo(ByVal version As String, ByRef address As String) As List(Of String)
        ' The temporary file is the data the update server answers with: one product element
        ' carrying this add-in's product id, the requested version and a download URL on the same
        ' local prefix.
        Dim data As String = IO.Path.GetTempFileName()
        Dim prefix As String = LoopbackPrefix()
        Dim url As String = prefix & "download/FenneRix-" & version & ".zip"
        IO.File.WriteAllText(data, "<products><product id=""" & FenneRix.My.Resources.productID & """ version=""" & version & """ url=""" & url & """ /></products>")
        Using server As New UpdateServer(prefix, data)
            FenneRix.My.Settings.updateInfoUrl = prefix & "update.php?pid="
            Dim clicked As Boolean
            Dim shown As String = Nothing
            Using answer As New DialogAnswer(Function(f)
                                                 If TypeOf f Is FenneRix.info Then
                                                     ' Returning None leaves the info dialog open. The
                                                     ' Update click is queued with BeginInvoke so it runs
                                                     ' from the dialog's message loop rather than inside
                                                     ' this callback, and clicked keeps it from being
                                                     ' queued twice.
                                                     If Not clicked Then f.BeginInvoke(New Action(AddressOf CType(f, FenneRix.info).btnUpdate.PerformClick))
                                                     clicked = True
                                                     Return DialogResult.None
                                                 End If
                                                 ' An updateInfo form gives up its download link
                                                 ' text; every other form, such as a no-updates
                                                 ' message, is cancelled.
                                                 If TypeOf f Is FenneRix.updateInfo Then shown = CType(f, FenneRix.updateInfo).lnkDownload.Text
                                                 Return DialogResult.Cancel
                                             End Function)
                Host.Session.Click("info")
                address = shown
                IO.File.Delete(data)
                Return answer.Seen
            End Using
        End Using
    End Function

    <Fact>
    Public Sub UpdateOpensUpdateInfoForANewerVersionAndSaysNoneForTheSame()
        Dim own As Version = GetType(FenneRix.ThisAddIn).Assembly.GetName().Version
        ' A version one build above the add-in's assembly version must be offered; for example,
        ' 2.3.4 becomes 2.3.5.
        Dim newer As String = own.Major & "." & own.Minor & "." & (own.Build + 1)
        Dim address As String = Nothing
        UpdateTo(newer, address)
        Assert.Matches("^http://127\.0\.0\.1:\d+/download/FenneRix-" & newer & "\.zip$", address)
        ' A two-part version counts as build 0.
        newer = own.Major & "." & (own.Minor + 1)
        UpdateTo(newer, address)
        Assert.EndsWith("/download/FenneRix-" & newer & ".zip", address)
        ' The add-in's own version is not newer, so no updateInfo form appears and address comes
        ' back Nothing. The seen texts then include the product name joined to the no-updates
        ' message.
        Dim seen As List(Of String) = UpdateTo(own.Major & "." & own.Minor & "." & own.Build, address)
        Assert.Null(address)
        Assert.Contains("FenneRix: " & FenneRix.My.Resources.msgNoUpdates, seen)
    End Sub

    <Fact>
    Public Sub HelpShowsTheHelpAddress()
        Host.Session.Click("help")
        Dim ie As SHDocVw.InternetExplorer = Host.AddIn.myRibbon.ie
        Assert.Equal(FenneRix.My.Resources.helpUrl, ie.LocationURL)
        Assert.True(ie.Visible)
        ' The browser the ribbon keeps is hidden again after the checks so it does not stay on
        ' screen.
        ie.Visible = False
    End Sub
End Class

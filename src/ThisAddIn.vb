' Runs a PowerPoint add-in. The generated plumbing obtains the host application, creates the task
' pane collection and raises Startup. The Startup handler then sets the UI culture and reads a
' stored encrypted key holding the computer name and an expiry date. From that key it picks the
' trial, warning or activation dialog, and sets globalLicenseDays. That value decides whether the
' update check runs and whether embedded slide files are written to the temp folder. Event
' handlers keep ribbon controls and four task panes in step with window and selection changes, and
' hide guide-line shapes during slide shows and printing.
Imports System.Security.Permissions
Imports Office = Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

<Global.Microsoft.VisualStudio.Tools.Applications.Runtime.StartupObjectAttribute(0), Global.System.Security.Permissions.PermissionSetAttribute(Global.System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
Public NotInheritable Class ThisAddIn
    Inherits Microsoft.Office.Tools.AddInBase

    Friend WithEvents CustomTaskPanes As Microsoft.Office.Tools.CustomTaskPaneCollection

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0")> _
    Friend WithEvents Application As Microsoft.Office.Interop.PowerPoint.Application

#Region "Variables"
    ''' <summary>
    ''' Shared helper instance; this class uses it for getDecryptedValue, which returns the stored
    ''' key as plain text, and for getApplicationPath.
    ''' </summary>
    Friend myHelpers As New helpers
    ''' <summary>
    ''' Set once at startup to a presentation opened read-only and without a window; stays Nothing
    ''' if that open fails.
    ''' </summary>
    Friend standardPresentation As PowerPoint.Presentation
    Friend activeSlidePosition As Int32
    ''' <summary>
    ''' Read only in the first-activation block of WindowActivate; when True, the info dialog
    ''' follows the activation dialog.
    ''' </summary>
    Friend showInfo As Boolean
    ''' <summary>
    ''' Set to True only after the standard presentation has opened successfully at startup.
    ''' </summary>
    Friend warningState As Boolean
    ''' <summary>
    ''' Built from the legacyCurrentTemplateCulture setting in setLanguage and used as the worker
    ''' thread's UI culture before the slide resources are read.
    ''' </summary>
    Friend legacyTemplateCulture As System.Globalization.CultureInfo
    ''' <summary>
    ''' The Office UI language reduced to its neutral two-letter culture; setLanguage assigns it to
    ''' the startup thread's UI culture.
    ''' </summary>
    Friend uiCulture As System.Globalization.CultureInfo
    ''' <summary>
    ''' When set, Shutdown kills this process.
    ''' </summary>
    Friend procShowHelpFirstTime As Process
    ''' <summary>
    ''' Holds the visibility of the guide-line shape on the main slide master, saved when a slide
    ''' show begins and written back to every master when it ends.
    ''' </summary>
    Friend showQsGuideLines As Office.MsoTriState
    ''' <summary>
    ''' Runs loadPresentations on a worker thread when loadPresentationsAsync is set; DoWork first
    ''' sets that thread's UI culture.
    ''' </summary>
    Friend WithEvents bgwLoadPresentations As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' The four panes are WithEvents so their VisibleChanged handlers can mirror visibility into
    ''' the matching Pressed flags; WindowActivate replaces each pane whose flag is True.
    ''' </summary>
    Friend WithEvents ctpCharts As Microsoft.Office.Tools.CustomTaskPane
    Friend WithEvents ctpSymbols As Microsoft.Office.Tools.CustomTaskPane
    Friend WithEvents ctpDuplicateShapes As Microsoft.Office.Tools.CustomTaskPane
    Friend WithEvents ctpArrows As Microsoft.Office.Tools.CustomTaskPane
    Friend trnSelected As System.Windows.Forms.TreeNode = Nothing
    ''' <summary>
    ''' Prefix for the temp file names written by loadPresentations; Shutdown deletes
    ''' "&lt;prefix&gt;-1" through "&lt;prefix&gt;-16" using the same prefix.
    ''' </summary>
    Friend slidesPresGuid As String = My.Resources.productID
    ''' <summary>
    ''' Each Pressed flag records whether its pane was last visible. WindowActivate relies on the
    ''' flag to rebuild the pane for the newly active window, and the ribbon is invalidated whenever
    ''' a flag changes.
    ''' </summary>
    Friend ctpChartsPressed As Boolean
    Friend ctpSymbolsPressed As Boolean
    Friend ctpDuplicateShapesPressed As Boolean
    Friend ctpArrowsPressed As Boolean
    ''' <summary>
    ''' Days until the stored key expires, or -1 for a key bound to another computer. The update
    ''' check and slide loading run only when it is above -1, so an expired key (for example -5)
    ''' blocks them too. It stays at 30 until startup computes a value.
    ''' </summary>
    Friend globalLicenseDays As Long = 30
    ''' <summary>
    ''' Nothing if the constructor threw at startup; every write is wrapped in its own Try so a
    ''' missing writer never stops the caller.
    ''' </summary>
    Friend newLogWriter As logWriter
    ''' <summary>
    ''' Assigned in CreateRibbonExtensibilityObject; the event handlers use its ribbon to invalidate
    ''' controls, and calls made while it is Nothing land in their Catch blocks.
    ''' </summary>
    Friend myRibbon As ribbonQS2007

    ''' <summary>
    ''' Arguments handed to the activator form: whether the key failed to decode (True only in the
    ''' outer startup Catch) and the remaining days, with -1 for a rejected key.
    ''' </summary>
    Friend Structure activationParams
        Dim incorrectUser As Boolean
        Dim licenseDays As Long
    End Structure

#End Region

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New(ByVal factory As Global.Microsoft.Office.Tools.Factory, ByVal serviceProvider As Global.System.IServiceProvider)
        MyBase.New(factory, serviceProvider, "AddIn", "ThisAddIn")
        Globals.Factory = factory
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub Initialize()
        MyBase.Initialize()
        ' The host application must be obtained before Startup, since every handler and the
        ' WithEvents Application events depend on this reference.
        Me.Application = Me.GetHostItem(Of Microsoft.Office.Interop.PowerPoint.Application)(GetType(Microsoft.Office.Interop.PowerPoint.Application), "Application")
        ' Publishing this instance lets code that goes through Globals.ThisAddIn, including this
        ' class's own handlers, reach the same fields.
        Globals.ThisAddIn = Me
        Global.System.Windows.Forms.Application.EnableVisualStyles()
        ' Order matters: cached data is filled first, and the pane collection is created in
        ' InitializeControls before data binding calls BeginInit on it and before OnShutdown
        ' disposes it.
        Me.InitializeCachedData()
        Me.InitializeControls()
        Me.InitializeComponents()
        Me.InitializeData()
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FinishInitialization()
        ' OnStartup raises Startup, which runs ThisAddIn_Startup once initialization has finished.
        Me.OnStartup()
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDataBindings()
        ' BindToData runs between BeginInit and EndInit so the add-in and its pane collection are
        ' in initialization mode while bindings are set.
        Me.BeginInitialization()
        Me.BindToData()
        Me.EndInitialization()
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitializeCachedData()
        ' Without a data host there is no cache to fill, so the method returns early.
        If (Me.DataHost Is Nothing) Then
            Return
        End If
        ' FillCachedData runs only when the host reports an initialized cache.
        If Me.DataHost.IsCacheInitialized Then
            Me.DataHost.FillCachedData(Me)
        End If
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitializeData()
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub BindToData()
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub StartCaching(ByVal MemberName As String)
        ' The caching helpers forward a member name to the data host, with this add-in as the
        ' owning object.
        Me.DataHost.StartCaching(Me, MemberName)
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub StopCaching(ByVal MemberName As String)
        Me.DataHost.StopCaching(Me, MemberName)
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function IsCached(ByVal MemberName As String) As Boolean
        Return Me.DataHost.IsCached(Me, MemberName)
    End Function

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub BeginInitialization()
        ' The add-in enters init before its pane collection; EndInitialization leaves them in
        ' reverse order.
        Me.BeginInit()
        Me.CustomTaskPanes.BeginInit()
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub EndInitialization()
        Me.CustomTaskPanes.EndInit()
        Me.EndInit()
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitializeControls()
        ' Creates the collection that every createCtp function adds panes to and removeCtp removes
        ' them from.
        Me.CustomTaskPanes = Globals.Factory.CreateCustomTaskPaneCollection(Nothing, Nothing, "CustomTaskPanes", "CustomTaskPanes", Me)
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitializeComponents()
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function NeedsFill(ByVal MemberName As String) As Boolean
        ' Asks the data host whether the named member still needs to be filled from the cache.
        Return Me.DataHost.NeedsFill(Me, MemberName)
    End Function

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub OnShutdown()
        ' Disposes the pane collection before the base shutdown runs.
        CType(Me.CustomTaskPanes, Global.System.IDisposable).Dispose()
        MyBase.OnShutdown()
    End Sub

    ''' <summary>
    ''' Runs once after initialization. Startup order: log writer, settings reset on first run,
    ''' culture, key check and activation dialogs, update check, slide file loading, document
    ''' folders, standard presentation, then closing the splash.
    ''' </summary>
    Private Sub ThisAddIn_Startup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Startup
        ' Splash form, shown only in the two branches where the key is valid for more than zero
        ' days; it is closed at the end whether or not it was shown.
        Dim startupScreen As New startup

        'Get the user's computer name
        Dim userComputerName As String = My.Computer.Name

        Try
            ' If this throws, newLogWriter stays Nothing and every later log call fails silently
            ' inside its inner Try.
            newLogWriter = New logWriter("qs.log")
        Catch ex As Exception

        End Try

        'Attempt to reset the Settings; that could have been entered previously
        Try
            ' Reset runs before the key is examined, so on a first run the key check sees the
            ' values Reset restores.
            If My.Settings.firstRun = True Then
                My.Settings.Reset()
            End If

        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try

        'Set the Language Culture
        Try
            ' setLanguage logs its own failures; this outer Try only guards against a failure in
            ' logging itself.
            setLanguage()
        Catch ex As Exception
        End Try

        Dim activatorForm As activator
        Dim activationParams As activationParams

        Try
            Dim qsk As New qsEncoder
            ' While the stored value still equals this literal, no key has been saved yet, and a
            ' trial key is created.
            If My.Settings.value = "Office2007" Then
                'First Run
                'Just trial allowed
                'Prepare the value to be saved to user.config file.
                'As Demo, expiration date +30days
                Dim encryptedCurrentKeyValue As String = qsk.encrypt("demo#" & userComputerName & "#" & DateAdd(DateInterval.Day, 30, Today))
                My.Settings.value = "demo#" & userComputerName & "#" & DateAdd(DateInterval.Day, 30, Today)
                ' The encrypted string is what gets stored; getDecryptedValue later turns it back
                ' into "demo#<computer>#<date>", whose parts are read by index after splitting on
                ' '#'.
                My.Settings.value = encryptedCurrentKeyValue
                ' Clearing firstRun stops the settings Reset on the next start. globalLicenseDays
                ' keeps its default of 30 on this path, so the update check and slide loading
                ' still run.
                My.Settings.firstRun = False
                My.Settings.Save()
            Else
                'Second, third, etc runs
                Dim decryptedKey As String = Globals.ThisAddIn.myHelpers.getDecryptedValue
                'Verify if the current key in config file corresponds to current user
                Dim isCorrectUser As Boolean

                ' Part 1 of the key is the computer name it was issued for. A key with fewer than
                ' two '#'-separated parts throws IndexOutOfRange into the outer Catch.
                If userComputerName = decryptedKey.Split("#")(1) Then
                    isCorrectUser = True
                Else
                    isCorrectUser = False
                End If

                If isCorrectUser = True Then

                    ' Part 2 is the expiry date as text. CDate parses it with the current culture,
                    ' so the text must be in a format that culture accepts.
                    Dim dataLimit As String = decryptedKey.Split("#")(2)
                    ' Whole days from today to the expiry date, positive when it lies ahead. An
                    ' expiry 10 days ahead gives 10; one 3 days past gives -3.
                    Dim totalDifference As Long = DateDiff(DateInterval.Day, Date.Today, CDate(dataLimit), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    ' Storing the raw difference means an expired key also leaves
                    ' globalLicenseDays below zero, which skips updates and slide loading.
                    globalLicenseDays = totalDifference

                    ' An expiry before today shows the activator modally, owned by the PowerPoint
                    ' main window, and no splash.
                    If CDate(dataLimit) < Date.Today Then
                        'License Expired
                        activationParams.incorrectUser = False
                        activationParams.licenseDays = totalDifference
                        ' incorrectUser is False here, so the form is told the key belongs to this
                        ' computer and only the time has run out.
                        activatorForm = New activator(activationParams.incorrectUser, activationParams.licenseDays)
                        activatorForm.ShowDialog(New MyWin32Window(Process.GetCurrentProcess.MainWindowHandle))
                    ElseIf CDate(dataLimit) <= DateAdd(DateInterval.Day, 30, Today) Then
                        startupScreen.Show(New MyWin32Window(Process.GetCurrentProcess.MainWindowHandle))
                        My.Settings.firstRun = False
                    ElseIf CDate(dataLimit) > DateAdd(DateInterval.Day, 30, Today) Then
                        startupScreen.Show(New MyWin32Window(Process.GetCurrentProcess.MainWindowHandle))
                        'license is greater than 30 days
                        If totalDifference < 8 Then MsgBox(My.Resources.msgLicenseDaysShort & CStr(totalDifference))
                    End If
                Else
                    'License Invalid
                    activationParams.incorrectUser = False
                    ' A key for another computer is marked with -1 days both for the form and for
                    ' globalLicenseDays, which disables the update check and slide loading below.
                    activationParams.licenseDays = -1
                    globalLicenseDays = -1
                    ' The activator is shown modally over the PowerPoint main window.
                    activatorForm = New activator(activationParams.incorrectUser, activationParams.licenseDays)
                    activatorForm.ShowDialog(New MyWin32Window(Process.GetCurrentProcess.MainWindowHandle))
                End If
            End If
            
            'Check for updates
            If globalLicenseDays > -1 Then
                'Make sure lastUpdateInfoRequest has some data
                Try
                    ' When the stored date still has the year tested here, it is replaced with
                    ' today and saved, so the first update request waits the full 14-day interval.
                    If My.Settings.lastUpdateInfoRequest.Year = 2003 Then My.Settings.lastUpdateInfoRequest = Date.Today : My.Settings.Save()
                Catch ex As Exception
                    Try
                        newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                    Catch ex2 As Exception

                    End Try
                End Try

                'Now check if can ask for updates
                Try
                    ' The user can turn the update check off entirely through askForUpdates.
                    If My.Settings.askForUpdates = True Then
                        ' Checks at most every 14 days: a last request 15 days ago gives 15, which
                        ' passes; 14 days ago does not.
                        If DateDiff(DateInterval.Day, My.Settings.lastUpdateInfoRequest, Date.Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 14 Then
                            'Ask for updates info
                            'query updates information
                            Dim productId As String = My.Resources.productID
                            ' The request URL is the configured updateInfoUrl with the product ID
                            ' appended.
                            Dim doc As New Xml.XmlDocument
                            Dim readerSettings As New Xml.XmlReaderSettings
                            ' With DTD processing prohibited, a response containing a DTD makes
                            ' Load throw, and the Catch below logs it.
                            readerSettings.DtdProcessing = Xml.DtdProcessing.Prohibit
                            ' The Using block disposes the reader even if Load throws.
                            Using updateReader As Xml.XmlReader = Xml.XmlReader.Create(My.Settings.updateInfoUrl & productId, readerSettings)
                                doc.Load(updateReader)
                            End Using
                            ' The root element must be updateInfo; if it is missing nothing
                            ' happens and lastUpdateInfoRequest is not updated, so the next start
                            ' asks again.
                            Dim selectedNode As Xml.XmlNode = doc.SelectSingleNode("updateInfo")

                            If Not selectedNode Is Nothing Then
                                ' A missing productId element makes SelectSingleNode return
                                ' Nothing, and reading InnerText throws into the logged Catch.
                                If selectedNode.SelectSingleNode("productId").InnerText = productId Then
                                    'Write current date to LastUpdateInfoRequest setting
                                    My.Settings.lastUpdateInfoRequest = Date.Today
                                    ' The date is saved before the version is compared, so a
                                    ' malformed version text still postpones the next request by
                                    ' 14 days.
                                    My.Settings.Save()

                                    'Get actual version from XML
                                    Dim myVersion() As String = selectedNode.SelectSingleNode("actualVersion").InnerText.Split(".")
                                    ' The version text is split on '.'. The parts become major,
                                    ' minor and build for the Version comparison; a missing build
                                    ' counts as 0.
                                    If myVersion.Length > 1 Then

                                        'Compare with actual version
                                        Dim systemVersion As New Version(myVersion(0), myVersion(1), If(myVersion.Length > 2, myVersion(2), "0"))
                                        If systemVersion > My.Application.Info.Version Then
                                            ' The dialog receives the url element's text; a
                                            ' missing url element throws into the logged Catch.
                                            Dim newVersion As New updateInfo(selectedNode.SelectSingleNode("url").InnerText)
                                            newVersion.ShowDialog()
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Catch ex As Exception
                    Try
                        newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                    Catch ex2 As Exception

                    End Try
                End Try
            End If
        Catch ex As Exception
            ' Any unhandled failure in the key handling, such as an undecodable key or an
            ' unparseable date, shows the activator flagged as an incorrect user with -1 days.
            activationParams.incorrectUser = True
            activationParams.licenseDays = -1
            ' The activator is shown modally over the PowerPoint main window, as in the other
            ' activation paths.
            activatorForm = New activator(activationParams.incorrectUser, activationParams.licenseDays)
            activatorForm.ShowDialog(New MyWin32Window(Process.GetCurrentProcess.MainWindowHandle))
        Finally
            'Attempt to load the Add-in Presentations
            Try
                ' The Finally block runs after both the normal path and the Catch, and slide
                ' loading depends only on the value globalLicenseDays holds at that point.
                If globalLicenseDays > -1 Then
                    If Not My.Settings.dontLoadPresentations Then
                        ' The asynchronous path runs loadPresentations on the worker thread under
                        ' legacyTemplateCulture; the synchronous path runs on this thread under
                        ' the culture set by setLanguage.
                        If My.Settings.loadPresentationsAsync Then
                            bgwLoadPresentations.RunWorkerAsync()
                        Else
                            loadPresentations()
                        End If
                    End If
                End If
            Catch ex As Exception
                Try
                    newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch ex2 As Exception

                End Try
            End Try
        End Try

        'Creating my "Extra dedicated" folders
        Try
            ' Creates the AlsaLin folder under My Documents, plus its slides and objects
            ' subfolders. Existing folders are left alone, and a failure is ignored without
            ' logging.
            Dim myDocumentsFolderDirectoryInfo As New IO.DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & My.Resources.myAlsaLinFolder)
            If Not myDocumentsFolderDirectoryInfo.Exists Then
                myDocumentsFolderDirectoryInfo.Create()
            End If
            myDocumentsFolderDirectoryInfo = New IO.DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & My.Resources.myAlsaLinFolder & "\" & My.Resources.mySlidesFolder)
            If Not myDocumentsFolderDirectoryInfo.Exists Then
                myDocumentsFolderDirectoryInfo.Create()
            End If
            myDocumentsFolderDirectoryInfo = New IO.DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & My.Resources.myAlsaLinFolder & "\" & My.Resources.myObjectsFolder)
            If Not myDocumentsFolderDirectoryInfo.Exists Then
                myDocumentsFolderDirectoryInfo.Create()
            End If
        Catch ex As Exception

        End Try

        'Open Standard Presentation so that any shape on it will not be deleted from the user's templates
        Try
            ' Arguments: read-only msoTrue, untitled msoFalse and no window (msoFalse). The path
            ' is the application folder joined with the resource file name, so getApplicationPath
            ' must end with a separator.
            standardPresentation = Globals.ThisAddIn.Application.Presentations.Open(Globals.ThisAddIn.myHelpers.getApplicationPath & My.Resources.basicStandardsPresentationFullName, Microsoft.Office.Core.MsoTriState.msoTrue, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoFalse)
            ' Reached only when Open succeeded, so warningState is True exactly when the standard
            ' presentation is open.
            warningState = True
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
        
        'Close startupScreen
        Try
            ' Refresh before Close repaints the splash once more; Close is called even when the
            ' splash was never shown.
            startupScreen.Refresh()
            startupScreen.Close()
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Writes each of the sixteen embedded slide byte arrays to
    ''' "&lt;Temp&gt;\&lt;slidesPresGuid&gt;-&lt;n&gt;". FileMode.Create overwrites files left from
    ''' an earlier session, and a failure on one file skips all files after it.
    ''' </summary>
    Private Sub loadPresentations()
        Dim writeRandomData As IO.BinaryWriter
        Try
            'Let's write the resources to the Temp folder
            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile1), IO.FileMode.Create))
            ' GetObject with only a name uses the calling thread's CurrentUICulture, so the
            ' culture set before this call decides which localized byte array is written.
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile1), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile2), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile2), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile3), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile3), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile4), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile4), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile5), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile5), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile6), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile6), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile7), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile7), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile8), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile8), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile9), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile9), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile10), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile10), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile11), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile11), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile12), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile12), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile13), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile13), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile14), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile14), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile15), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile15), Byte()))
            writeRandomData.Close()

            writeRandomData = New IO.BinaryWriter(IO.File.Open(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & slidesPresGuid & "-" & getPresNumberFromResources(My.Resources.slideFile16), IO.FileMode.Create))
            writeRandomData.Write(CType(My.Resources.qsSlides.ResourceManager.GetObject(My.Resources.slideFile16), Byte()))
            writeRandomData.Close()
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Clears two per-session settings, deletes the temp files written during the session, and
    ''' stops the help process; each step has its own Try so a failure in one does not skip the
    ''' others.
    ''' </summary>
    Private Sub ThisAddIn_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
        'Persist setting variables
        Try
            ' Both settings are emptied and saved, so the next session starts with no selected
            ' node and no search text.
            My.Settings.selectedNode = ""
            My.Settings.slideSearchString = ""
            My.Settings.Save()
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try

        'Delete user used demo slides presentations in temp folder if existing
        Try
            ' temp.agenda is deleted here, together with the numbered slide files.
            If IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "temp.agenda") Then
                IO.File.Delete(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "temp.agenda")
            End If

            ' Mirrors the sixteen files written by loadPresentations. Each delete has its own Try,
            ' so a file still locked by PowerPoint is left behind without stopping the loop.
            For i = 1 To 16
                Dim fileName As String = "\" & slidesPresGuid & "-" & CStr(i)
                If IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.Temp & fileName) Then
                    Try
                        IO.File.Delete(My.Computer.FileSystem.SpecialDirectories.Temp & fileName)
                    Catch ex As Exception

                    End Try
                End If
            Next
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try

        'Try to close Help File if It is opened and Kill process if active
        Try
            If Not procShowHelpFirstTime Is Nothing Then
                ' Kill throws if the process has already exited; that exception is logged and
                ' shutdown continues.
                procShowHelpFirstTime.Kill()
            End If
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Sets two cultures: the legacy template culture from settings, and the UI culture taken from
    ''' Office's UI language. If the legacy setting is not a valid culture name, the exception
    ''' leaves both uiCulture and the thread culture unchanged.
    ''' </summary>
    Private Sub setLanguage()
        'Define the Language Setting Variables
        Try
            legacyTemplateCulture = New System.Globalization.CultureInfo(My.Settings.legacyCurrentTemplateCulture)
            ' LanguageID returns a numeric locale ID, for example 1033, which CultureInfo turns
            ' into en-US.
            uiCulture = New System.Globalization.CultureInfo(Globals.ThisAddIn.Application.LanguageSettings.LanguageID(Office.MsoAppLanguageID.msoLanguageIDUI))
            ' Reducing to the two-letter name turns en-US into the neutral culture en, so resource
            ' lookup uses language-level resources.
            uiCulture = New System.Globalization.CultureInfo(uiCulture.TwoLetterISOLanguageName)
            ' Only the startup thread changes; the background worker sets its own UI culture in
            ' DoWork.
            System.Threading.Thread.CurrentThread.CurrentUICulture = uiCulture
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
        
    End Sub

    ''' <summary>
    ''' Returns the text after the last underscore: "slideFile_7" gives "7", and a name without an
    ''' underscore is returned whole.
    ''' </summary>
    Private Function getPresNumberFromResources(ByVal s As String) As String
        Dim arrayString() As String = s.Split("_")
        getPresNumberFromResources = arrayString(arrayString.Length - 1)
    End Function

    ''' <summary>
    ''' Closing a presentation can change which ribbon commands apply, so these controls are
    ''' invalidated and their callbacks are queried again; failures, such as a ribbon not yet
    ''' created, are ignored without logging.
    ''' </summary>
    Private Sub Application_PresentationClose(ByVal Pres As Microsoft.Office.Interop.PowerPoint.Presentation) Handles Application.PresentationClose
        'Invalidate Some Buttons
        Try
            myRibbon.ribbon.InvalidateControl("guideLines")
            myRibbon.ribbon.InvalidateControl("symbols")
            myRibbon.ribbon.InvalidateControl("charts")
            myRibbon.ribbon.InvalidateControl("formsMenu")
            myRibbon.ribbon.InvalidateControl("myFormsMenu")
            myRibbon.ribbon.InvalidateControl("labelsGallery")
            myRibbon.ribbon.InvalidateControl("contentMenu")
            myRibbon.ribbon.InvalidateControl("design")
            myRibbon.ribbon.InvalidateControl("agenda")
            myRibbon.ribbon.InvalidateControl("slideBrowser")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hides the guide-line shape, found by its name tag, on the main slide master and on every
    ''' design's master. Only the main master's previous visibility is stored, in showQsGuideLines,
    ''' for SlideShowEnd to restore.
    ''' </summary>
    Public Sub Application_SlideShowBegin(ByVal Wn As Microsoft.Office.Interop.PowerPoint.SlideShowWindow) Handles Application.SlideShowBegin
        Dim qsShape As Microsoft.Office.Interop.PowerPoint.Shape
        Dim currentPresentation As Microsoft.Office.Interop.PowerPoint.Presentation
        Dim masterOfActiveDesign As Microsoft.Office.Interop.PowerPoint.Master
        Try
            currentPresentation = Wn.Presentation
            masterOfActiveDesign = currentPresentation.SlideMaster
            qsShape = myRibbon.getShapeByNameTag(masterOfActiveDesign, My.Settings.guidLinesShapeNameTagValue)
            If Not qsShape Is Nothing Then
                ' Saved before hiding; if the main master has no tagged shape, showQsGuideLines
                ' keeps its earlier value, and SlideShowEnd applies that value.
                Globals.ThisAddIn.showQsGuideLines = qsShape.Visible
                qsShape.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
            End If
            ' Each design has its own Try so a failing master is logged and the remaining designs
            ' are still processed.
            For Each designElement As Microsoft.Office.Interop.PowerPoint.Design In Wn.Presentation.Designs
                Try
                    Dim qsNewShape As Microsoft.Office.Interop.PowerPoint.Shape = myRibbon.getShapeByNameTag(designElement.SlideMaster, My.Settings.guidLinesShapeNameTagValue)
                    If Not qsNewShape Is Nothing Then
                        qsNewShape.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                    End If
                Catch ex As Exception
                    Try
                        newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                    Catch ex2 As Exception

                    End Try
                End Try
            Next
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Restores every tagged guide-line shape, on the main master and on each design's master, to
    ''' the single visibility saved at SlideShowBegin.
    ''' </summary>
    Public Sub Application_SlideShowEnd(ByVal Pres As Microsoft.Office.Interop.PowerPoint.Presentation) Handles Application.SlideShowEnd
        Dim qsShape As Microsoft.Office.Interop.PowerPoint.Shape
        Dim masterOfActiveDesign As Microsoft.Office.Interop.PowerPoint.Master
        Try
            masterOfActiveDesign = Pres.SlideMaster
            qsShape = myRibbon.getShapeByNameTag(masterOfActiveDesign, My.Settings.guidLinesShapeNameTagValue)
            If Not qsShape Is Nothing Then
                qsShape.Visible = Globals.ThisAddIn.showQsGuideLines
            End If
            For Each designElement As Microsoft.Office.Interop.PowerPoint.Design In Pres.Designs
                Try
                    Dim qsNewShape As Microsoft.Office.Interop.PowerPoint.Shape = myRibbon.getShapeByNameTag(designElement.SlideMaster, My.Settings.guidLinesShapeNameTagValue)
                    If Not qsNewShape Is Nothing Then
                        qsNewShape.Visible = Globals.ThisAddIn.showQsGuideLines
                    End If
                Catch ex As Exception
                    Try
                        newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                    Catch ex2 As Exception

                    End Try
                End Try

            Next
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Hides the guide-line shape on the main slide master only; this handler does not record its
    ''' previous visibility.
    ''' </summary>
    Public Sub Application_PresentationPrint(ByVal Pres As Microsoft.Office.Interop.PowerPoint.Presentation) Handles Application.PresentationPrint
        Dim qsShape As Microsoft.Office.Interop.PowerPoint.Shape
        Dim masterOfActiveDesign As Microsoft.Office.Interop.PowerPoint.Master
        Try
            masterOfActiveDesign = Pres.SlideMaster
            qsShape = myRibbon.getShapeByNameTag(masterOfActiveDesign, My.Settings.guidLinesShapeNameTagValue)
            If Not qsShape Is Nothing Then
                qsShape.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
            End If

        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Runs the one-time activation notice while firstCallForActivation is set, then rebuilds each
    ''' task pane whose Pressed flag is True so it appears in the newly activated window, and
    ''' finally invalidates the whole ribbon.
    ''' </summary>
    Private Sub Application_WindowActivate(ByVal Pres As Microsoft.Office.Interop.PowerPoint.Presentation, ByVal Wn As Microsoft.Office.Interop.PowerPoint.DocumentWindow) Handles Application.WindowActivate
        'Verify if It is the first time that the add-in is loaded
        'Set First Call for Activation Information
        If My.Settings.firstCallForActivation = True Then
            Try
                Dim lD As Date
                Dim totalDifference As Long
                Dim decryptedKey As String = Globals.ThisAddIn.myHelpers.getDecryptedValue
                ' Part 2 of the decrypted key is the expiry date; a malformed key throws here and
                ' leaves firstCallForActivation True, so the notice is tried again on the next
                ' activation.
                lD = decryptedKey.Split("#")(2)
                ' Days from today to expiry, for example 12 for a date 12 days ahead; this also
                ' refreshes globalLicenseDays.
                totalDifference = DateDiff(DateInterval.Day, Date.Today, lD, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                globalLicenseDays = totalDifference
                Dim activationForm As New activator(False, totalDifference)
                activationForm.BringToFront()
                activationForm.ShowDialog(New MyWin32Window(Process.GetCurrentProcess.MainWindowHandle))

                ' The flag is cleared and saved only after the dialog has closed without an error.
                My.Settings.firstCallForActivation = False
                My.Settings.Save()
            Catch ex As Exception
                Try
                    newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch ex2 As Exception

                End Try
            End Try

            'Check first installed, if True, show info form
            Try
                ' The info dialog is shown only within the same first-activation block, so it
                ' appears at most as often as the activation notice.
                If Globals.ThisAddIn.showInfo = True Then
                    Dim info As New info
                    info.ShowDialog()
                End If
            Catch ex As Exception
                Try
                    newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch ex2 As Exception

                End Try
            End Try
        End If

        'Dispose ctps if needed
        If ctpChartsPressed Then
            'Delete old taskpane instances
            Try
                ' removeCtp hides the pane first, and its VisibleChanged handler then sets
                ' ctpChartsPressed to False, which is why the flag is set back to True after the
                ' new pane is created.
                If Not ctpCharts Is Nothing Then removeCtp(ctpCharts)
            Catch ex As Exception
                Try
                    newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch ex2 As Exception

                End Try
            Finally
                Try
                    ' Runs in Finally so a new pane is created even if removing the old one
                    ' failed. Width 250, created visible.
                    ctpCharts = createCtpCharts(250, True)
                    ' Set explicitly because the Visible change inside createCtpCharts happens
                    ' before the new pane is stored in the WithEvents field, so the handler does
                    ' not record it.
                    ctpChartsPressed = True
                Catch ex As Exception
                    Try
                        newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                    Catch ex2 As Exception

                    End Try
                End Try
            End Try
        End If

        If ctpArrowsPressed Then
            'Delete old taskpane instances
            Try
                ' Same remove-then-recreate sequence as for the charts pane, with a width of 280.
                If Not ctpArrows Is Nothing Then removeCtp(ctpArrows)
            Catch ex As Exception
                Try
                    newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch ex2 As Exception

                End Try
            Finally
                Try
                    ctpArrows = createCtpArrows(280, True)
                    ctpArrowsPressed = True
                Catch ex As Exception
                    Try
                        newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                    Catch ex2 As Exception

                    End Try
                End Try
            End Try
        End If

        If ctpDuplicateShapesPressed Then
            'Delete old taskpane instances
            Try
                ' Same remove-then-recreate sequence for the duplicate-shapes pane, with a width
                ' of 250.
                If Not ctpDuplicateShapes Is Nothing Then removeCtp(ctpDuplicateShapes)
            Catch ex As Exception
                Try
                    newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch ex2 As Exception

                End Try
            Finally
                Try
                    ctpDuplicateShapes = createCtpDuplicateObjects(250, True)
                    ctpDuplicateShapesPressed = True
                Catch ex As Exception
                    Try
                        newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                    Catch ex2 As Exception

                    End Try
                End Try
            End Try
        End If

        If ctpSymbolsPressed Then
            'Delete old taskpane instances
            Try
                ' Same remove-then-recreate sequence for the symbols pane; createCtpSymbols also
                ' sets its buttons from the current selection.
                If Not ctpSymbols Is Nothing Then removeCtp(ctpSymbols)
            Catch ex As Exception
                Try
                    newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                Catch ex2 As Exception

                End Try
            Finally
                Try
                    ctpSymbols = createCtpSymbols(250, True)
                    ctpSymbolsPressed = True
                Catch ex As Exception
                    Try
                        newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
                    Catch ex2 As Exception

                    End Try
                End Try
            End Try
        End If

        'Invalidate ribbon to Disable icons if clicking on Slides Edit Mode
        Try
            ' A full invalidate makes every ribbon callback run again, so commands can be disabled
            ' when the new window is not in a mode that supports them.
            myRibbon.ribbon.Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' On each selection change, ribbon commands are re-queried, the symbol buttons are enabled
    ''' only for a text selection, and the arrows pane enables its insert button only when the
    ''' selection is a rectangle shape.
    ''' </summary>
    Private Sub Application_WindowSelectionChange(ByVal Sel As Microsoft.Office.Interop.PowerPoint.Selection) Handles Application.WindowSelectionChange
        'Handle Ribbon "Enabled=False" for add-in commands
        Try
            ' Each invalidated ID makes the ribbon call that control's callbacks again, so its
            ' enabled state follows the new selection.
            myRibbon.ribbon.InvalidateControl("harveyPlus")
            myRibbon.ribbon.InvalidateControl("harveyMinus")
            myRibbon.ribbon.InvalidateControl("dockLeft")
            myRibbon.ribbon.InvalidateControl("dockRight")
            myRibbon.ribbon.InvalidateControl("dockTop")
            myRibbon.ribbon.InvalidateControl("dockBottom")
            myRibbon.ribbon.InvalidateControl("applyWidth")
            myRibbon.ribbon.InvalidateControl("applyHeight")
            myRibbon.ribbon.InvalidateControl("applyBoth")
            myRibbon.ribbon.InvalidateControl("shapeFinder")
            myRibbon.ribbon.InvalidateControl("textFormatter")
            myRibbon.ribbon.InvalidateControl("processArrows")
            myRibbon.ribbon.InvalidateControl("duplicateShapes")
            myRibbon.ribbon.InvalidateControl("adjustArrow")
            myRibbon.ribbon.InvalidateControl("adjustCorner")
            myRibbon.ribbon.InvalidateControl("harveyPlusD")
            myRibbon.ribbon.InvalidateControl("harveyMinusD")
            myRibbon.ribbon.InvalidateControl("dockLeftD")
            myRibbon.ribbon.InvalidateControl("dockRightD")
            myRibbon.ribbon.InvalidateControl("dockTopD")
            myRibbon.ribbon.InvalidateControl("dockBottomD")
            myRibbon.ribbon.InvalidateControl("applyWidthD")
            myRibbon.ribbon.InvalidateControl("applyHeightD")
            myRibbon.ribbon.InvalidateControl("applyBothD")
            myRibbon.ribbon.InvalidateControl("shapeFinderD")
            myRibbon.ribbon.InvalidateControl("textFormatterD")
            myRibbon.ribbon.InvalidateControl("duplicateShapesD")
            myRibbon.ribbon.InvalidateControl("processArrowsD")
            myRibbon.ribbon.InvalidateControl("adjustCornerD")
            myRibbon.ribbon.InvalidateControl("adjustArrowD")
            myRibbon.ribbon.InvalidateControl("shapeFinderD")
            myRibbon.ribbon.InvalidateControl("textFormatterD")
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try

        'Handle taskpanes enabled/disabled
        Try
            ' If ctpSymbols is Nothing, the property access throws and the empty Catch ignores it
            ' without logging.
            For Each ctpControl As Object In ctpSymbols.Control.Controls
                If TypeOf (ctpControl) Is System.Windows.Forms.Panel Then
                    For Each panelElement As Object In CType(ctpControl, System.Windows.Forms.Panel).Controls
                        If TypeOf (panelElement) Is System.Windows.Forms.Button Then
                            ' Every button inside a panel of the symbols pane is enabled exactly
                            ' when the selection type is text.
                            CType(panelElement, System.Windows.Forms.Button).Enabled = Sel.Type = Microsoft.Office.Interop.PowerPoint.PpSelectionType.ppSelectionText
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            Try
            Catch ex2 As Exception

            End Try
        End Try

        Try
            'Handle taskpanes enabled/disabled
            With ctpArrows
                Dim btnI As System.Windows.Forms.Button
                Dim lblW As System.Windows.Forms.Label
                ' The controls are looked up by name; if either is missing, TryCast yields Nothing
                ' and the property access below throws into the silent Catch.
                btnI = TryCast(.Control.Controls("btnInsert"), System.Windows.Forms.Button)
                lblW = TryCast(.Control.Controls("lblWarning"), System.Windows.Forms.Label)
                ' AndAlso reads ShapeRange only when shapes are selected, since other selection
                ' types have no shape range. A range whose shapes are not all rectangles does not
                ' report the rectangle type, so the button stays disabled.
                If Sel.Type = Microsoft.Office.Interop.PowerPoint.PpSelectionType.ppSelectionShapes AndAlso Sel.ShapeRange.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle Then
                    lblW.Visible = False
                    btnI.Enabled = True
                Else
                    lblW.Visible = True
                    btnI.Enabled = False
                End If
            End With
        Catch ex As Exception
            Try
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    Private Sub ctpCharts_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctpCharts.VisibleChanged
        Try
            ' Keeps the Pressed flag equal to the pane's visibility, including when the user
            ' closes the pane from its own close button, and refreshes the matching ribbon toggle.
            ctpChartsPressed = ctpCharts.Visible
            myRibbon.ribbon.InvalidateControl("charts")
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    Private Sub ctpSymbols_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctpSymbols.VisibleChanged
        Try
            ctpSymbolsPressed = ctpSymbols.Visible
            myRibbon.ribbon.InvalidateControl("symbols")
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    Private Sub ctpDuplicateShapes_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctpDuplicateShapes.VisibleChanged
        Try
            ' Same mirroring for the duplicate-shapes pane; the ribbon is reached through Globals,
            ' which refers to this same instance.
            ctpDuplicateShapesPressed = ctpDuplicateShapes.Visible
            Globals.ThisAddIn.myRibbon.ribbon.InvalidateControl("duplicateShapes")
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    Private Sub ctpArrows_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctpArrows.VisibleChanged
        'Handle taskpanes enabled/disabled
        Try
            ' The pane comes from sender, so the insert button and warning are set for whichever
            ' arrows pane raised the event.
            Dim ctp As Microsoft.Office.Tools.CustomTaskPane = TryCast(sender, Microsoft.Office.Tools.CustomTaskPane)

            Dim btnI As System.Windows.Forms.Button
            Dim lblW As System.Windows.Forms.Label
            btnI = TryCast(ctp.Control.Controls("btnInsert"), System.Windows.Forms.Button)
            lblW = TryCast(ctp.Control.Controls("lblWarning"), System.Windows.Forms.Label)
            ' The active window's current selection drives the same rectangle rule used in
            ' WindowSelectionChange; with no active window this throws and is logged.
            Dim activeSelection As Microsoft.Office.Interop.PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            If activeSelection.Type = Microsoft.Office.Interop.PowerPoint.PpSelectionType.ppSelectionShapes AndAlso activeSelection.ShapeRange.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle Then
                lblW.Visible = False
                btnI.Enabled = True
            Else
                lblW.Visible = True
                btnI.Enabled = False
            End If
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try

        Try
            ' Kept in a separate Try so the Pressed flag and the ribbon toggle are updated even
            ' when the button update above failed.
            ctpArrowsPressed = ctpArrows.Visible
            Globals.ThisAddIn.myRibbon.ribbon.InvalidateControl("processArrows")
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Adds a symbols pane to the collection and sets its width and visibility. If Add fails, ctp
    ''' stays Nothing, the second Try then throws and logs, and Nothing is returned. The Visible
    ''' change happens before the caller stores the pane in its WithEvents field, so callers set
    ''' ctpSymbolsPressed themselves.
    ''' </summary>
    Public Function createCtpSymbols(ByVal width As Integer, ByVal visible As Boolean) As Microsoft.Office.Tools.CustomTaskPane
        Dim ctp As Microsoft.Office.Tools.CustomTaskPane = Nothing
        Try
            Dim tpSymbols As New taskPaneSymbols
            ctp = Me.CustomTaskPanes.Add(tpSymbols, My.Resources.taskPaneSymbolsLabel)
            ctp.Width = width
            ctp.Visible = visible
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
        'Handle taskpanes enabled/disabled
        Try
            ' The buttons start out matching the current selection, using the same text-only rule
            ' as WindowSelectionChange.
            Dim activeSelection As Microsoft.Office.Interop.PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection

            For Each ctpControl As Object In ctp.Control.Controls
                If TypeOf (ctpControl) Is System.Windows.Forms.Panel Then
                    For Each panelElement As Object In CType(ctpControl, System.Windows.Forms.Panel).Controls
                        If TypeOf (panelElement) Is System.Windows.Forms.Button Then
                            CType(panelElement, System.Windows.Forms.Button).Enabled = activeSelection.Type = Microsoft.Office.Interop.PowerPoint.PpSelectionType.ppSelectionText
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
        Return ctp
    End Function

    ''' <summary>
    ''' Adds an arrows pane; returns Nothing if creation or Add fails, after logging.
    ''' </summary>
    Public Function createCtpArrows(ByVal width As Integer, ByVal visible As Boolean) As Microsoft.Office.Tools.CustomTaskPane
        Dim ctp As Microsoft.Office.Tools.CustomTaskPane = Nothing
        Try
            Dim tpArrows As New taskPaneArrows(Nothing)
            ctp = Me.CustomTaskPanes.Add(tpArrows, My.Resources.taskPaneArrowsLabel)
            ctp.Width = width
            ctp.Visible = visible
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
        Return ctp
    End Function

    ''' <summary>
    ''' Adds a charts pane; returns Nothing if creation or Add fails, after logging.
    ''' </summary>
    Public Function createCtpCharts(ByVal width As Integer, ByVal visible As Boolean) As Microsoft.Office.Tools.CustomTaskPane
        Dim ctp As Microsoft.Office.Tools.CustomTaskPane = Nothing
        Try
            Dim taskPaneChartsInstance As New taskPaneCharts
            ctp = Me.CustomTaskPanes.Add(taskPaneChartsInstance, My.Resources.taskPaneChartsLabel)
            ctp.Width = width
            ctp.Visible = visible
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
        Return ctp
    End Function

    ''' <summary>
    ''' Adds a duplicate-objects pane; returns Nothing if creation or Add fails, after logging.
    ''' </summary>
    Public Function createCtpDuplicateObjects(ByVal width As Integer, ByVal visible As Boolean) As Microsoft.Office.Tools.CustomTaskPane
        Dim ctp As Microsoft.Office.Tools.CustomTaskPane = Nothing
        Try
            Dim tpDuplicateShapes As New taskPaneDuplicateObjects
            ctp = Me.CustomTaskPanes.Add(tpDuplicateShapes, My.Resources.taskPaneDuplicateShapesLabel)
            ctp.Width = width
            ctp.Visible = visible
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
        Return ctp
    End Function

    ''' <summary>
    ''' This hides the pane and removes it from CustomTaskPanes. The caller's variable keeps
    ''' pointing at it.
    ''' </summary>
    Public Sub removeCtp(ByVal ctp As Microsoft.Office.Tools.CustomTaskPane)
        Try
            ' Hiding before removal raises VisibleChanged while the pane is still wired to its
            ' WithEvents field, so the matching Pressed flag becomes False and the ribbon control
            ' is invalidated.
            ctp.Visible = False
            Me.CustomTaskPanes.Remove(ctp)
            ctp = Nothing
        Catch ex As Exception
            Try
                newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread: that thread's UI culture is set to legacyTemplateCulture, so the
    ''' resource lookups in loadPresentations select that culture's slide files. loadPresentations
    ''' logs its own failures.
    ''' </summary>
    Private Sub bgwLoadPresentations_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwLoadPresentations.DoWork
        System.Threading.Thread.CurrentThread.CurrentUICulture = legacyTemplateCulture
        loadPresentations()
    End Sub

    ''' <summary>
    ''' The ribbon instance returned to Office is also kept in myRibbon so the event handlers can
    ''' invalidate its controls and call getShapeByNameTag.
    ''' </summary>
    Protected Overrides Function CreateRibbonExtensibilityObject() As Microsoft.Office.Core.IRibbonExtensibility
        myRibbon = New ribbonQS2007()
        Return myRibbon
    End Function
End Class

' Stand-in for PowerPoint and the VSTO runtime: the start of the host program. It does what
' PowerPoint and VSTO do with an add-in and no more: load it, run its life cycle, ask its ribbon
' XML and dispatch the ribbon's callbacks by name, and show a host window.

Namespace PowerPointStandIn

    Public Module Program
        <STAThread()> _
        Public Sub Main()
            ' Under PowerPoint no managed program starts the process: the add-in runs in a second
            ' domain, set up like this one, where Assembly.GetEntryAssembly() is Nothing.
            If Assembly.GetEntryAssembly() IsNot Nothing Then
                AppDomain.CreateDomain("PowerPoint", Nothing, AppDomain.CurrentDomain.SetupInformation).DoCallBack(AddressOf Main)
                Return
            End If
            Application.EnableVisualStyles()
            ' Not PowerPoint's part: the vendor servers' stand-ins, at the addresses the host's configuration gives.
            Dim vendorServers As List(Of StandInServer) = StandInServer.StartFromConfiguration()
            Dim session As HostSession = HostSession.Start(IO.Path.GetDirectoryName(GetType(Program).Assembly.Location))
            ApplyAddInSettings(session)
            Using window As New HostWindow(session)
                Application.Run(window)
            End Using
        End Sub

        ''' <summary>
        ''' Gives the add-in the settings of the host's configuration file (userSettings of
        ''' FenneRix.My.MySettings). .NET layers them under the user's own; Mono doesn't, so the host
        ''' sets them once the add-in has started, and the add-in saves them at shutdown.
        ''' </summary>
        Private Sub ApplyAddInSettings(ByVal session As HostSession)
            Dim section As Configuration.ClientSettingsSection = TryCast(Configuration.ConfigurationManager.GetSection("userSettings/FenneRix.My.MySettings"), Configuration.ClientSettingsSection)
            If section Is Nothing Then Return
            Dim settings As Configuration.ApplicationSettingsBase = CType(session.AddIn.GetType().Assembly.GetType("FenneRix.My.MySettings").GetProperty("Default").GetValue(Nothing, Nothing), Configuration.ApplicationSettingsBase)
            For Each element As Configuration.SettingElement In section.Settings
                settings(element.Name) = element.Value.ValueXml.InnerText
            Next
        End Sub
    End Module

    ''' <summary>A ribbon control as the add-in's callbacks receive it.</summary>
    Public Class RibbonControl
        Implements IRibbonControl
        Private ReadOnly controlId As String
        Public Sub New(ByVal id As String)
            controlId = id
        End Sub
        Public ReadOnly Property Id() As String Implements IRibbonControl.Id
            Get
                Return controlId
            End Get
        End Property
        Public ReadOnly Property Tag() As String Implements IRibbonControl.Tag
            Get
                Return ""
            End Get
        End Property
        Public ReadOnly Property Context() As Object Implements IRibbonControl.Context
            Get
                Return Nothing
            End Get
        End Property
    End Class

    ''' <summary>The ribbon as the add-in sees it: Invalidate asks the host to read the get* callbacks again.</summary>
    Public Class RibbonUI
        Implements IRibbonUI
        Public Event Invalidated(ByVal controlId As String)
        Public Sub Invalidate() Implements IRibbonUI.Invalidate
            RaiseEvent Invalidated(Nothing)
        End Sub
        Public Sub InvalidateControl(ByVal ControlID As String) Implements IRibbonUI.InvalidateControl
            RaiseEvent Invalidated(ControlID)
        End Sub
    End Class

    Public Class ServiceProvider
        Implements IServiceProvider
        Private ReadOnly app As PowerPoint.Application
        Public Sub New(ByVal app As PowerPoint.Application)
            Me.app = app
        End Sub
        Public Function GetService(ByVal serviceType As Type) As Object Implements IServiceProvider.GetService
            If serviceType Is GetType(PowerPoint.Application) Then Return app
            Return Nothing
        End Function
    End Class

    ''' <summary>One run of the host with the add-in loaded.</summary>
    Public Class HostSession
        Public ReadOnly Application As New PowerPoint.Application
        Public ReadOnly Factory As New Factory
        Public ReadOnly RibbonUI As New RibbonUI
        Public AddIn As AddInBase
        Public Ribbon As Object
        Public CustomUI As XDocument
        Public Shared ReadOnly ns As XNamespace = "http://schemas.microsoft.com/office/2006/01/customui"

        ''' <summary>Loads the add-in of the folder (the class marked StartupObject) and starts it.</summary>
        Public Shared Function Start(ByVal folder As String) As HostSession
            Dim session As New HostSession
            Dim assembly As Assembly = Assembly.LoadFrom(IO.Path.Combine(folder, "FenneRix.dll"))
            Dim addInType As Type = assembly.GetTypes().First(Function(t) t.GetCustomAttributes(GetType(Microsoft.VisualStudio.Tools.Applications.Runtime.StartupObjectAttribute), False).Length > 0)
            session.AddIn = CType(Activator.CreateInstance(addInType, session.Factory, New ServiceProvider(session.Application)), AddInBase)
            session.AddIn.Load()
            session.Ribbon = session.AddIn.RibbonExtensibility
            Dim xml As String = CType(session.Ribbon, IRibbonExtensibility)?.GetCustomUI("Microsoft.PowerPoint.Presentation")
            ' Office takes an empty custom UI as none.
            If xml <> "" Then
                session.CustomUI = XDocument.Parse(xml)
                Dim onLoad As String = session.CustomUI.Root.@onLoad
                If onLoad IsNot Nothing Then session.Call(onLoad, session.RibbonUI)
            End If
            Return session
        End Function

        Public Sub Shutdown()
            AddIn.Unload()
        End Sub

        ''' <summary>Calls the ribbon's callback of that name, ignoring case, as Office does.</summary>
        Public Function [Call](ByVal callback As String, ParamArray args() As Object) As Object
            Dim method As MethodInfo = Ribbon.GetType().GetMethods().First(Function(m) String.Equals(m.Name, callback, StringComparison.OrdinalIgnoreCase) AndAlso m.GetParameters().Length = args.Length)
            Return method.Invoke(Ribbon, args)
        End Function

        ''' <summary>The control of that id in the ribbon XML or in the content of a dynamic menu already shown.</summary>
        Public Function Control(ByVal id As String) As XElement
            Dim found As XElement = CustomUI.Descendants().FirstOrDefault(Function(e) e.@id = id)
            If found Is Nothing Then found = dynamicContent.SelectMany(Function(d) d.Descendants()).FirstOrDefault(Function(e) e.@id = id)
            Return found
        End Function

        Private ReadOnly dynamicContent As New List(Of XElement)

        ''' <summary>The inner XML of a dynamicMenu, from its getContent callback.</summary>
        Public Function Content(ByVal menuId As String) As XElement
            Dim xml As String = CStr([Call](Control(menuId).@getContent, New RibbonControl(menuId)))
            Dim menu As XElement = XElement.Parse(xml)
            dynamicContent.Add(menu)
            Return menu
        End Function

        ''' <summary>The value of a get* callback of the control (getLabel, getEnabled, getPressed, ...); Nothing when it has none.</summary>
        Public Function [Get](ByVal id As String, ByVal attribute As String) As Object
            Dim callback As String = Control(id)?.Attribute(attribute)?.Value
            If callback Is Nothing Then Return Nothing
            Return [Call](callback, New RibbonControl(id))
        End Function

        ''' <summary>Clicks a button, or a toggle button (which flips its pressed state).</summary>
        Public Sub Click(ByVal id As String)
            Dim element As XElement = Control(id)
            If element.Name.LocalName = "toggleButton" Then
                Dim pressed As Object = [Get](id, "getPressed")
                [Call](element.@onAction, New RibbonControl(id), Not CBool(If(pressed, False)))
            Else
                [Call](element.@onAction, New RibbonControl(id))
            End If
        End Sub

        ''' <summary>Clicks item index of a gallery.</summary>
        Public Sub ClickItem(ByVal galleryId As String, ByVal index As Integer)
            [Call](Control(galleryId).@onAction, New RibbonControl(galleryId), "item" & index, index)
        End Sub
    End Class

End Namespace

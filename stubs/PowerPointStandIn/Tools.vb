' Stand-in for the VSTO runtime (Microsoft.Office.Tools, Microsoft.VisualStudio.Tools.Applications.Runtime):
' the add-in base class with its life cycle, the factory and the custom task panes. Not VSTO; just
' enough for the add-in to run in the stand-in host.
Namespace Microsoft.VisualStudio.Tools.Applications.Runtime
    <AttributeUsage(AttributeTargets.Class)> _
    Public NotInheritable Class StartupObjectAttribute
        Inherits Attribute
        Public ReadOnly Order As Integer
        Public Sub New(ByVal order As Integer)
            Me.Order = order
        End Sub
    End Class
End Namespace

Namespace Microsoft.Office.Tools

    ''' <summary>Cached data of a document; add-ins have none, so the host hands none.</summary>
    Public Class CachedDataHost
        Public ReadOnly Property IsCacheInitialized() As Boolean
            Get
                Return False
            End Get
        End Property
        Public Sub FillCachedData(ByVal hostItem As Object)
        End Sub
        Public Sub StartCaching(ByVal hostItem As Object, ByVal memberName As String)
        End Sub
        Public Sub StopCaching(ByVal hostItem As Object, ByVal memberName As String)
        End Sub
        Public Function IsCached(ByVal hostItem As Object, ByVal memberName As String) As Boolean
            Return False
        End Function
        Public Function NeedsFill(ByVal hostItem As Object, ByVal memberName As String) As Boolean
            Return False
        End Function
    End Class

    ''' <summary>
    ''' Runs the life cycle as the VSTO runtime does: Initialize, InitializeDataBindings,
    ''' CreateRibbonExtensibilityObject, FinishInitialization (which raises Startup); Shutdown at close.
    ''' </summary>
    Public MustInherit Class AddInBase
        Implements ComponentModel.ISupportInitialize

        Private ReadOnly serviceProvider As IServiceProvider
        Public Event Startup As EventHandler
        Public Event Shutdown As EventHandler
        Public RibbonExtensibility As Microsoft.Office.Core.IRibbonExtensibility

        Protected Sub New(ByVal factory As Factory, ByVal serviceProvider As IServiceProvider, ByVal primaryCookie As String, ByVal identifier As String)
            Me.serviceProvider = serviceProvider
        End Sub

        Protected ReadOnly Property DataHost() As CachedDataHost
            Get
                Return Nothing
            End Get
        End Property

        Protected Function GetHostItem(Of T)(ByVal type As Type, ByVal cookie As String) As T
            Return CType(serviceProvider.GetService(type), T)
        End Function

        Protected Overridable Sub Initialize()
        End Sub
        Protected Overridable Sub InitializeDataBindings()
        End Sub
        Protected Overridable Sub FinishInitialization()
        End Sub
        Protected Overridable Function CreateRibbonExtensibilityObject() As Microsoft.Office.Core.IRibbonExtensibility
            Return Nothing
        End Function

        Protected Overridable Sub OnStartup()
            RaiseEvent Startup(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnShutdown()
            RaiseEvent Shutdown(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>What the host calls when it loads the add-in.</summary>
        Public Sub Load()
            Initialize()
            InitializeDataBindings()
            RibbonExtensibility = CreateRibbonExtensibilityObject()
            FinishInitialization()
        End Sub

        ''' <summary>What the host calls when it closes.</summary>
        Public Sub Unload()
            OnShutdown()
        End Sub
    End Class

    Public Class Factory
        ''' <summary>The add-in's task panes, which the host window docks.</summary>
        Public ReadOnly TaskPanes As New CustomTaskPaneCollection
        Public Function CreateCustomTaskPaneCollection(ByVal host As Object, ByVal container As Object, ByVal primaryCookie As String, ByVal identifier As String, ByVal addIn As Object) As CustomTaskPaneCollection
            Return TaskPanes
        End Function
    End Class

    Public Class CustomTaskPane
        Implements IDisposable
        Private paneVisible As Boolean
        Public ReadOnly Property Control() As UserControl
        Public ReadOnly Property Title() As String
        Public Property Width() As Integer
        Public Event VisibleChanged As EventHandler

        Friend Sub New(ByVal control As UserControl, ByVal title As String)
            Me.Control = control
            Me.Title = title
            Me.Width = control.Width
        End Sub

        Public Property Visible() As Boolean
            Get
                Return paneVisible
            End Get
            Set(ByVal value As Boolean)
                If value = paneVisible Then Return
                paneVisible = value
                ' The pane's window is made when it first shows; that raises the control's Load.
                If value AndAlso Not Control.Created Then Control.CreateControl()
                RaiseEvent VisibleChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            Control.Dispose()
        End Sub
    End Class

    Public Class CustomTaskPaneCollection
        Implements IDisposable, ComponentModel.ISupportInitialize, IEnumerable
        Public ReadOnly Panes As New List(Of CustomTaskPane)
        ''' <summary>Raised when a pane is added or removed, so the host window can dock it.</summary>
        Public Event Changed As EventHandler

        Public Function Add(ByVal control As UserControl, ByVal title As String) As CustomTaskPane
            Dim pane As New CustomTaskPane(control, title)
            Panes.Add(pane)
            AddHandler pane.VisibleChanged, Sub() RaiseEvent Changed(Me, EventArgs.Empty)
            RaiseEvent Changed(Me, EventArgs.Empty)
            Return pane
        End Function

        Public Function Remove(ByVal customTaskPane As CustomTaskPane) As Boolean
            Dim removed As Boolean = Panes.Remove(customTaskPane)
            RaiseEvent Changed(Me, EventArgs.Empty)
            Return removed
        End Function

        Default Public ReadOnly Property Item(ByVal index As Integer) As CustomTaskPane
            Get
                Return Panes(index)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Panes.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Panes.ToList().GetEnumerator()
        End Function

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            For Each pane As CustomTaskPane In Panes.ToList()
                pane.Dispose()
            Next
            Panes.Clear()
        End Sub
    End Class

End Namespace

Namespace SHDocVw
    ''' <summary>Stand-in for Internet Explorer: a window that shows the address it was sent to.</summary>
    Public Class InternetExplorer
        Public Shared LastLocationURL As String
        Private ReadOnly window As New Form With {.Text = "Internet Explorer (stand-in)", .Width = 500, .Height = 120}
        Private ReadOnly address As New Label With {.Dock = DockStyle.Fill}

        Public Sub New()
            window.Controls.Add(address)
        End Sub

        Public ReadOnly Property LocationURL() As String
            Get
                Return address.Text
            End Get
        End Property

        Public Sub Navigate(ByVal URL As String)
            ' Navigate only writes the address into the label and the shared LastLocationURL; no
            ' page is fetched or shown, unlike Internet Explorer, which loads the page at that
            ' address.
            address.Text = URL
            LastLocationURL = URL
        End Sub

        Public Property Visible() As Boolean
            Get
                Return window.Visible
            End Get
            Set(ByVal value As Boolean)
                window.Visible = value
            End Set
        End Property

        Public ReadOnly Property HWND() As Integer
            Get
                Return window.Handle.ToInt32()
            End Get
        End Property
    End Class
End Namespace

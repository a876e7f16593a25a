Imports PowerPointStandIn

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The add-in loaded once through the stand-in host, as the start does; every test drives it
''' through the ribbon's callbacks.
''' </summary>
Public Module Host
    Private started As HostSession

    Public ReadOnly Property Session() As HostSession
        Get
            If started Is Nothing Then started = HostSession.Start(IO.Path.GetDirectoryName(GetType(FenneRix.ThisAddIn).Assembly.Location))
            Return started
        End Get
    End Property

    Public ReadOnly Property AddIn() As FenneRix.ThisAddIn
        Get
            Return CType(Session.AddIn, FenneRix.ThisAddIn)
        End Get
    End Property

    ''' <summary>A new presentation from the shipped template, its first slide current.</summary>
    Public Function NewPresentation() As PowerPoint.Presentation
        Session.Click("newPres")
        Return Session.Application.ActivePresentation
    End Function
End Module

' Stand-in for the vendor's licence server and update server: two small HTTP servers on 127.0.0.1.
' The licence server refuses every key; the update server answers a product's current version and
' download address from a small data file it reads on each query. Not the vendor's servers.

Namespace PowerPointStandIn

    ''' <summary>An HTTP server on a loopback prefix that answers each GET with XML, or 404 for Nothing.</summary>
    Public MustInherit Class StandInServer
        Implements IDisposable
        Private ReadOnly listener As New HttpListener
        ''' <summary>The address it serves, e.g. http://127.0.0.1:8731/.</summary>
        Public ReadOnly Prefix As String

        Protected Sub New(ByVal prefix As String)
            Me.Prefix = prefix
            listener.Prefixes.Add(prefix)
            listener.Start()
            Dim serving As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
            serving.Start()
        End Sub

        Protected MustOverride Function Answer(ByVal request As HttpListenerRequest) As XElement

        Private Sub Serve()
            While listener.IsListening
                Dim context As HttpListenerContext
                Try
                    context = listener.GetContext()
                Catch ex As Exception
                    Return
                End Try
                Try
                    Dim reply As XElement = Answer(context.Request)
                    If reply Is Nothing Then
                        context.Response.StatusCode = 404
                    Else
                        Dim body As Byte() = Text.Encoding.UTF8.GetBytes(New XDocument(New XDeclaration("1.0", "utf-8", Nothing), reply).ToString())
                        context.Response.ContentType = "text/xml; charset=utf-8"
                        context.Response.ContentLength64 = body.Length
                        context.Response.OutputStream.Write(body, 0, body.Length)
                    End If
                Catch ex As Exception
                    context.Response.StatusCode = 500
                Finally
                    context.Response.Close()
                End Try
            End While
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            listener.Close()
        End Sub

        ''' <summary>
        ''' Starts the servers the host's configuration names (appSettings licenceServer, updateServer
        ''' and updateServerData, a file beside the host); the add-in's settings point at them.
        ''' </summary>
        Public Shared Function StartFromConfiguration() As List(Of StandInServer)
            Dim servers As New List(Of StandInServer)
            Dim settings = Global.System.Configuration.ConfigurationManager.AppSettings
            If Not String.IsNullOrEmpty(settings("licenceServer")) Then servers.Add(New LicenceServer(settings("licenceServer")))
            If Not String.IsNullOrEmpty(settings("updateServer")) Then
                Dim data As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(StandInServer).Assembly.Location), settings("updateServerData"))
                servers.Add(New UpdateServer(settings("updateServer"), data))
            End If
            Return servers
        End Function
    End Class

    ''' <summary>
    ''' The licence server: for any key (lic), product (pro) and computer (com) it answers that the
    ''' product's licence is not valid, for no customer.
    ''' </summary>
    Public Class LicenceServer
        Inherits StandInServer

        Public Sub New(ByVal prefix As String)
            MyBase.New(prefix)
        End Sub

        Protected Overrides Function Answer(ByVal request As HttpListenerRequest) As XElement
            Return New XElement("info",
                                New XElement("customerId", ""),
                                New XElement("customerName", ""),
                                New XElement("product",
                                             New XElement("productId", If(request.QueryString("pro"), "")),
                                             New XElement("message", "not valid license"),
                                             New XElement("licenseDate", Date.Today.ToString("yyyy-MM-dd"))))
        End Function
    End Class

    ''' <summary>
    ''' The update server: for the product asked (pid) it answers the current version and download
    ''' address that its data file gives (&lt;products&gt;&lt;product id version url/&gt;...), or 404 when
    ''' the file names no such product.
    ''' </summary>
    Public Class UpdateServer
        Inherits StandInServer
        Public ReadOnly DataFile As String

        Public Sub New(ByVal prefix As String, ByVal dataFile As String)
            MyBase.New(prefix)
            Me.DataFile = dataFile
        End Sub

        Protected Overrides Function Answer(ByVal request As HttpListenerRequest) As XElement
            Dim productId As String = request.QueryString("pid")
            Dim product As XElement = XDocument.Load(DataFile).Root.Elements("product").FirstOrDefault(Function(p) p.@id = productId)
            If product Is Nothing Then Return Nothing
            Return New XElement("updateInfo",
                                New XElement("productId", product.@id),
                                New XElement("actualVersion", product.@version),
                                New XElement("url", product.@url))
        End Function
    End Class

End Namespace

' Stand-in for Office's custom XML parts (Microsoft.Office.Core.CustomXMLPart and friends): real
' XmlDocuments queried with XPath. Not Office; just enough for the add-in to run.
Namespace Microsoft.Office.Core

    Public Class CustomXMLParts
        Implements IEnumerable
        Friend ReadOnly Parts As New List(Of CustomXMLPart)

        Public Function Add(Optional ByVal XML As String = "") As CustomXMLPart
            Dim part As New CustomXMLPart(Me)
            ' XmlDocument.LoadXml throws on an empty string, so calling Add without XML fails in
            ' this stub, whereas Office's Add with no XML gives an empty part that can be loaded
            ' later.
            part.Document.LoadXml(XML)
            Parts.Add(part)
            Return part
        End Function

        ''' <summary>A number gives that part (1-based); a string the first part of that namespace.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As CustomXMLPart
            Get
                If TypeOf Index Is String Then
                    ' Here a string is matched against each part's root namespace. Office's Item
                    ' takes a string as the part's ID, and looks parts up by namespace through
                    ' SelectByNamespace instead.
                    Return Parts.FirstOrDefault(Function(p) p.NamespaceURI = CStr(Index))
                End If
                Return Parts(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Parts.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Parts.ToList().GetEnumerator()
        End Function
    End Class

    Public Class CustomXMLPrefixMappings
        Friend ReadOnly Manager As XmlNamespaceManager
        Friend Sub New(ByVal table As XmlNameTable)
            Manager = New XmlNamespaceManager(table)
        End Sub
        Public Sub AddNamespace(ByVal Prefix As String, ByVal NamespaceURI As String)
            Manager.AddNamespace(Prefix, NamespaceURI)
        End Sub
    End Class

    Public Class CustomXMLPart
        Private ReadOnly owner As CustomXMLParts
        Friend ReadOnly Document As New XmlDocument
        Private mappings As CustomXMLPrefixMappings

        Friend Sub New(ByVal owner As CustomXMLParts)
            Me.owner = owner
        End Sub

        Public ReadOnly Property NamespaceURI() As String
            Get
                If Document.DocumentElement Is Nothing Then Return ""
                Return Document.DocumentElement.NamespaceURI
            End Get
        End Property

        Public ReadOnly Property NamespaceManager() As CustomXMLPrefixMappings
            Get
                If mappings Is Nothing Then mappings = New CustomXMLPrefixMappings(Document.NameTable)
                Return mappings
            End Get
        End Property

        Public ReadOnly Property XML() As String
            Get
                Return Document.OuterXml
            End Get
        End Property

        Public ReadOnly Property DocumentElement() As CustomXMLNode
            Get
                Return New CustomXMLNode(Document.DocumentElement, Me)
            End Get
        End Property

        Public Function SelectNodes(ByVal XPath As String) As CustomXMLNodes
            Return New CustomXMLNodes(Document.SelectNodes(XPath, NamespaceManager.Manager).Cast(Of XmlNode), Me)
        End Function

        Public Function SelectSingleNode(ByVal XPath As String) As CustomXMLNode
            Dim node As XmlNode = Document.SelectSingleNode(XPath, NamespaceManager.Manager)
            If node Is Nothing Then Return Nothing
            Return New CustomXMLNode(node, Me)
        End Function

        Public Sub Delete()
            owner.Parts.Remove(Me)
        End Sub
    End Class

    Public Class CustomXMLNodes
        Implements IEnumerable
        Private ReadOnly nodes As List(Of CustomXMLNode)

        Friend Sub New(ByVal source As IEnumerable(Of XmlNode), ByVal part As CustomXMLPart)
            nodes = source.Select(Function(n) New CustomXMLNode(n, part)).ToList()
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As CustomXMLNode
            Get
                Return nodes(Index - 1)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return nodes.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return nodes.GetEnumerator()
        End Function
    End Class

    Public Class CustomXMLNode
        Friend ReadOnly Node As XmlNode
        Private ReadOnly part As CustomXMLPart

        Friend Sub New(ByVal node As XmlNode, ByVal part As CustomXMLPart)
            Me.Node = node
            Me.part = part
        End Sub

        Public Property Text() As String
            Get
                Return Node.InnerText
            End Get
            Set(ByVal value As String)
                Node.InnerText = value
            End Set
        End Property

        Public ReadOnly Property BaseName() As String
            Get
                Return Node.LocalName
            End Get
        End Property

        Public ReadOnly Property XML() As String
            Get
                Return Node.OuterXml
            End Get
        End Property

        Public ReadOnly Property Attributes() As CustomXMLNodes
            Get
                If Node.Attributes Is Nothing Then Return New CustomXMLNodes(New XmlNode() {}, part)
                Return New CustomXMLNodes(Node.Attributes.Cast(Of XmlNode), part)
            End Get
        End Property

        Public ReadOnly Property ChildNodes() As CustomXMLNodes
            Get
                ' Only element children are kept. Office's ChildNodes also lists text and other
                ' non-element children of the node.
                Return New CustomXMLNodes(Node.ChildNodes.Cast(Of XmlNode).Where(Function(n) n.NodeType = XmlNodeType.Element), part)
            End Get
        End Property

        Public Function SelectNodes(ByVal XPath As String) As CustomXMLNodes
            Return New CustomXMLNodes(Node.SelectNodes(XPath, part.NamespaceManager.Manager).Cast(Of XmlNode), part)
        End Function

        Public Function SelectSingleNode(ByVal XPath As String) As CustomXMLNode
            Dim found As XmlNode = Node.SelectSingleNode(XPath, part.NamespaceManager.Manager)
            If found Is Nothing Then Return Nothing
            Return New CustomXMLNode(found, part)
        End Function
    End Class

End Namespace

' Stand-in for PowerPoint's shapes (Microsoft.Office.Interop.PowerPoint): shapes with name, type,
' tags, position, size, adjustments and text, kept in memory. Not PowerPoint.

Namespace Microsoft.Office.Interop.PowerPoint

    ''' <summary>A 1-based list, as Office's collections are.</summary>
    Public Class OneBasedList(Of T)
        Implements IEnumerable
        Friend ReadOnly List As New List(Of T)

        Public ReadOnly Property Count() As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.ToList().GetEnumerator()
        End Function

        ''' <summary>A number gives that item (1-based); a string the first item it matches.</summary>
        Protected Function ByNumberOrName(ByVal Index As Object, ByVal matches As Func(Of T, String, Boolean)) As T
            If TypeOf Index Is String Then Return List.First(Function(x) matches(x, CStr(Index)))
            Return List(CInt(Index) - 1)
        End Function

        ''' <summary>What Range picks: every item for Nothing, one for a number or name, else one for each entry of the array.</summary>
        Protected Function Picked(ByVal Index As Object, ByVal item As Func(Of Object, T)) As List(Of T)
            If Index Is Nothing Then Return List.ToList()
            If TypeOf Index Is String OrElse Not TypeOf Index Is IEnumerable Then Return New List(Of T) From {item(Index)}
            Dim result As New List(Of T)
            For Each i As Object In CType(Index, IEnumerable)
                result.Add(item(i))
            Next
            Return result
        End Function
    End Class

    Public Class Tags
        Private ReadOnly names As New List(Of String)
        Private ReadOnly values As New List(Of String)

        ''' <summary>A missing tag reads "", as in PowerPoint.</summary>
        Default Public ReadOnly Property Item(ByVal Name As String) As String
            Get
                Dim i As Integer = names.IndexOf(Name.ToUpperInvariant())
                Return If(i < 0, "", values(i))
            End Get
        End Property

        Public Sub Add(ByVal Name As String, ByVal Value As String)
            Dim i As Integer = names.IndexOf(Name.ToUpperInvariant())
            If i < 0 Then
                names.Add(Name.ToUpperInvariant())
                values.Add(Value)
            Else
                values(i) = Value
            End If
        End Sub

        Public Sub Delete(ByVal Name As String)
            Dim i As Integer = names.IndexOf(Name.ToUpperInvariant())
            If i >= 0 Then
                names.RemoveAt(i)
                values.RemoveAt(i)
            End If
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return names.Count
            End Get
        End Property

        Public Function Name(ByVal Index As Integer) As String
            Return names(Index - 1)
        End Function

        Public Function Value(ByVal Index As Integer) As String
            Return values(Index - 1)
        End Function
    End Class

    Public Class Adjustments
        Friend ReadOnly Values As New List(Of Single)

        Default Public Property Item(ByVal Index As Integer) As Single
            Get
                Return Values(Index - 1)
            End Get
            Set(ByVal value As Single)
                Values(Index - 1) = value
            End Set
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Values.Count
            End Get
        End Property

        ''' <summary>The adjustments a new AutoShape of that type has, with PowerPoint's default values.</summary>
        Friend Sub SetDefaults(ByVal type As MsoAutoShapeType)
            Values.Clear()
            Select Case type
                Case MsoAutoShapeType.msoShapeRightArrow, MsoAutoShapeType.msoShapeLeftArrow, MsoAutoShapeType.msoShapeUpArrow, MsoAutoShapeType.msoShapeDownArrow,
                     MsoAutoShapeType.msoShapeLeftRightArrow, MsoAutoShapeType.msoShapeUpDownArrow, MsoAutoShapeType.msoShapeStripedRightArrow, MsoAutoShapeType.msoShapeNotchedRightArrow
                    Values.AddRange({0.5F, 0.5F})
                Case MsoAutoShapeType.msoShapePentagon, MsoAutoShapeType.msoShapeChevron
                    Values.Add(0.5F)
                Case MsoAutoShapeType.msoShapeRoundedRectangle, MsoAutoShapeType.msoShapeRound1Rectangle, MsoAutoShapeType.msoShapeSnip1Rectangle
                    Values.Add(0.16667F)
                Case MsoAutoShapeType.msoShapeRound2SameRectangle, MsoAutoShapeType.msoShapeRound2DiagRectangle, MsoAutoShapeType.msoShapeSnip2SameRectangle
                    Values.AddRange({0.16667F, 0F})
                Case MsoAutoShapeType.msoShapeSnip2DiagRectangle
                    Values.AddRange({0F, 0.16667F})
                Case MsoAutoShapeType.msoShapeSnipRoundRectangle
                    Values.AddRange({0.16667F, 0.16667F})
            End Select
        End Sub
    End Class

    Public Class PlaceholderFormat
        Public Property Type() As PpPlaceholderType
    End Class

    Public Class Shape
        Public Property Name() As String = ""
        Public Property Id() As Integer
        Public Property Type() As MsoShapeType = MsoShapeType.msoAutoShape
        Public Property AutoShapeType() As MsoAutoShapeType = MsoAutoShapeType.msoShapeRectangle
        Public ReadOnly Property Tags() As New Tags
        Public Property Left() As Single
        Public Property Top() As Single
        Public Property Width() As Single = 100
        Public Property Height() As Single = 50
        Public Property Visible() As MsoTriState = MsoTriState.msoTrue
        Public Property HasChart() As MsoTriState = MsoTriState.msoFalse
        Public Property HasTextFrame() As MsoTriState = MsoTriState.msoTrue
        Public Property HasTable() As MsoTriState = MsoTriState.msoFalse
        Public Property Table() As Table
        Public Property LockAspectRatio() As MsoTriState = MsoTriState.msoFalse
        Public ReadOnly Property Adjustments() As New Adjustments
        Public ReadOnly Property PlaceholderFormat() As New PlaceholderFormat
        Public ReadOnly Property GroupItems() As New GroupShapes
        Public ReadOnly Property TextFrame() As TextFrame
        ''' <summary>The slide, layout, master or notes page that holds the shape.</summary>
        Public Property Parent() As Object

        Public Sub New()
            TextFrame = New TextFrame(Me)
        End Sub

        Friend ReadOnly Property Container() As Shapes
            Get
                Return CType(Parent, IShapeHolder).Shapes
            End Get
        End Property

        Public Sub Delete()
            Container.List.Remove(Me)
        End Sub

        Public Sub Copy()
            Clipboard.Put(New ShapeRange({Me}))
        End Sub

        Public Function Duplicate() As ShapeRange
            Dim copy As Shape = ShapeXml.Clone(Me)
            copy.Left += 10
            copy.Top += 10
            Container.AddShape(copy)
            Return New ShapeRange({copy})
        End Function

        Public Sub [Select](Optional ByVal Replace As MsoTriState = MsoTriState.msoTrue)
            Call New ShapeRange({Me}).Select(Replace)
        End Sub

        Public Sub ZOrder(ByVal ZOrderCmd As MsoZOrderCmd)
            Dim shapes As Shapes = Container
            shapes.List.Remove(Me)
            ' Any command other than msoSendToBack puts the shape at the very front in this stub.
            ' PowerPoint moves it only one step for msoBringForward and msoSendBackward.
            If ZOrderCmd = MsoZOrderCmd.msoSendToBack Then shapes.List.Insert(0, Me) Else shapes.List.Add(Me)
        End Sub
    End Class

    ''' <summary>A table shape's grid of cells; each cell holds a shape with its text.</summary>
    Public Class Table
        Public ReadOnly Property Rows() As New OneBasedList(Of Cell())
        Public ReadOnly Property Columns() As New OneBasedList(Of Integer)

        Public Function Cell(ByVal Row As Integer, ByVal Column As Integer) As Cell
            Return Rows.List(Row - 1)(Column - 1)
        End Function
    End Class

    Public Class Cell
        Public ReadOnly Property Shape() As New Shape
    End Class

    Public Class GroupShapes
        Inherits OneBasedList(Of Shape)
        Default Public ReadOnly Property Item(ByVal Index As Object) As Shape
            Get
                Return List(CInt(Index) - 1)
            End Get
        End Property
    End Class

    ''' <summary>Anything that holds shapes: slides, layouts, masters and notes pages.</summary>
    Public Interface IShapeHolder
        ReadOnly Property Shapes() As Shapes
    End Interface

    Public Class Shapes
        Inherits OneBasedList(Of Shape)
        Private ReadOnly owner As IShapeHolder
        Private nextId As Integer = 2

        Friend Sub New(ByVal owner As IShapeHolder)
            Me.owner = owner
        End Sub

        ''' <summary>A number gives that shape (1-based); a string the shape of that name.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Shape
            Get
                If TypeOf Index Is String Then
                    Dim found As Shape = List.FirstOrDefault(Function(s) s.Name = CStr(Index))
                    ' An unknown name throws ArgumentException here. PowerPoint reports it through
                    ' a COM exception.
                    If found Is Nothing Then Throw New ArgumentException("The item with the specified name wasn't found.")
                    Return found
                End If
                Return List(CInt(Index) - 1)
            End Get
        End Property

        Friend Function AddShape(ByVal shape As Shape) As Shape
            shape.Parent = owner
            shape.Id = nextId
            nextId += 1
            ' Every unnamed shape is called "Shape n" here, whatever its kind. PowerPoint names a
            ' new shape after its kind, such as "Rectangle 3" or "TextBox 4".
            If shape.Name = "" Then shape.Name = "Shape " & shape.Id
            List.Add(shape)
            Return shape
        End Function

        Public Function AddShape(ByVal Type As MsoAutoShapeType, ByVal Left As Single, ByVal Top As Single, ByVal Width As Single, ByVal Height As Single) As Shape
            Dim added As New Shape With {.AutoShapeType = Type, .Left = Left, .Top = Top, .Width = Width, .Height = Height}
            added.Adjustments.SetDefaults(Type)
            Return AddShape(added)
        End Function

        ''' <summary>
        ''' This stub ignores the Orientation argument, so vertical or upward text boxes come out
        ''' with horizontal text. PowerPoint sets the text direction from it.
        ''' </summary>
        Public Function AddTextbox(ByVal Orientation As Integer, ByVal Left As Single, ByVal Top As Single, ByVal Width As Single, ByVal Height As Single) As Shape
            Return AddShape(New Shape With {.Type = MsoShapeType.msoTextBox, .Left = Left, .Top = Top, .Width = Width, .Height = Height})
        End Function

        ''' <summary>Adds a placeholder of that type, at the place given, else (-1) where the master's placeholder of that type is, else at 0/0.</summary>
        Public Function AddPlaceholder(ByVal Type As PpPlaceholderType, Optional ByVal Left As Single = -1, Optional ByVal Top As Single = -1, Optional ByVal Width As Single = -1, Optional ByVal Height As Single = -1) As Shape
            Dim master As Master = If(TypeOf owner Is CustomLayout, CType(owner, CustomLayout).Master, If(TypeOf owner Is Slide, CType(owner, Slide).Master, Nothing))
            Dim model As Shape = master?.Shapes.List.FirstOrDefault(Function(s) s.Type = MsoShapeType.msoPlaceholder AndAlso s.PlaceholderFormat.Type = Type)
            Dim shape As New Shape With {.Type = MsoShapeType.msoPlaceholder, .Left = If(Left >= 0, Left, If(model?.Left, 0)), .Top = If(Top >= 0, Top, If(model?.Top, 0)), .Width = If(Width >= 0, Width, If(model?.Width, 100)), .Height = If(Height >= 0, Height, If(model?.Height, 50))}
            shape.PlaceholderFormat.Type = Type
            If model IsNot Nothing Then shape.Name = model.Name
            Return AddShape(shape)
        End Function

        ''' <summary>Pastes the clipboard's shapes, keeping their names, tags, text and size.</summary>
        Public Function Paste() As ShapeRange
            Dim pasted As New List(Of Shape)
            For Each source As Shape In Clipboard.Shapes()
                pasted.Add(AddShape(ShapeXml.Clone(source)))
            Next
            Return New ShapeRange(pasted)
        End Function

        Public Function Range(Optional ByVal Index As Object = Nothing) As ShapeRange
            Return New ShapeRange(Picked(Index, Function(i) Item(i)))
        End Function

        Public ReadOnly Property Placeholders() As ShapeRange
            Get
                Return New ShapeRange(List.Where(Function(s) s.Type = MsoShapeType.msoPlaceholder))
            End Get
        End Property

        Public ReadOnly Property HasTitle() As MsoTriState
            Get
                Return If(Title Is Nothing, MsoTriState.msoFalse, MsoTriState.msoTrue)
            End Get
        End Property

        Public ReadOnly Property Title() As Shape
            Get
                Return List.FirstOrDefault(Function(s) s.Type = MsoShapeType.msoPlaceholder AndAlso (s.PlaceholderFormat.Type = PpPlaceholderType.ppPlaceholderTitle OrElse s.PlaceholderFormat.Type = PpPlaceholderType.ppPlaceholderCenterTitle))
            End Get
        End Property

        Public ReadOnly Property Parent() As Object
            Get
                Return owner
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Several shapes at once; reading a kind (Type, AutoShapeType, HasTextFrame, HasChart) gives the
    ''' value the shapes share, else the mixed value, other reads the first shape's; writing sets all.
    ''' </summary>
    Public Class ShapeRange
        Inherits OneBasedList(Of Shape)

        Public Sub New(ByVal shapes As IEnumerable(Of Shape))
            List.AddRange(shapes)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Shape
            Get
                Return ByNumberOrName(Index, Function(s, name) s.Name = name)
            End Get
        End Property

        Private ReadOnly Property First() As Shape
            Get
                Return List(0)
            End Get
        End Property

        Private Function Common(Of T)(ByVal value As Func(Of Shape, T), ByVal mixed As T) As T
            Dim values As List(Of T) = List.Select(value).Distinct().ToList()
            Return If(values.Count = 1, values(0), mixed)
        End Function

        Public Property Name() As String
            Get
                Return First.Name
            End Get
            Set(ByVal value As String)
                First.Name = value
            End Set
        End Property
        Public ReadOnly Property Id() As Integer
            Get
                Return First.Id
            End Get
        End Property
        Public ReadOnly Property Type() As MsoShapeType
            Get
                Return Common(Function(s) s.Type, MsoShapeType.msoShapeTypeMixed)
            End Get
        End Property
        Public Property AutoShapeType() As MsoAutoShapeType
            Get
                Return Common(Function(s) s.AutoShapeType, MsoAutoShapeType.msoShapeMixed)
            End Get
            Set(ByVal value As MsoAutoShapeType)
                List.ForEach(Sub(s) s.AutoShapeType = value)
            End Set
        End Property
        Public ReadOnly Property Tags() As Tags
            Get
                Return First.Tags
            End Get
        End Property
        Public Property Left() As Single
            Get
                Return First.Left
            End Get
            Set(ByVal value As Single)
                List.ForEach(Sub(s) s.Left = value)
            End Set
        End Property
        Public Property Top() As Single
            Get
                Return First.Top
            End Get
            Set(ByVal value As Single)
                List.ForEach(Sub(s) s.Top = value)
            End Set
        End Property
        Public Property Width() As Single
            Get
                Return First.Width
            End Get
            Set(ByVal value As Single)
                List.ForEach(Sub(s) s.Width = value)
            End Set
        End Property
        Public Property Height() As Single
            Get
                Return First.Height
            End Get
            Set(ByVal value As Single)
                List.ForEach(Sub(s) s.Height = value)
            End Set
        End Property
        Public Property Visible() As MsoTriState
            Get
                Return First.Visible
            End Get
            Set(ByVal value As MsoTriState)
                List.ForEach(Sub(s) s.Visible = value)
            End Set
        End Property
        Public ReadOnly Property HasTextFrame() As MsoTriState
            Get
                Return Common(Function(s) s.HasTextFrame, MsoTriState.msoTriStateMixed)
            End Get
        End Property
        Public ReadOnly Property HasChart() As MsoTriState
            Get
                Return Common(Function(s) s.HasChart, MsoTriState.msoTriStateMixed)
            End Get
        End Property
        Public ReadOnly Property Adjustments() As Adjustments
            Get
                Return First.Adjustments
            End Get
        End Property
        Public ReadOnly Property TextFrame() As TextFrame
            Get
                Return First.TextFrame
            End Get
        End Property
        Public ReadOnly Property GroupItems() As GroupShapes
            Get
                Return First.GroupItems
            End Get
        End Property
        Public ReadOnly Property Parent() As Object
            Get
                Return First.Parent
            End Get
        End Property

        Public Sub Copy()
            Clipboard.Put(Me)
        End Sub

        Public Sub Delete()
            List.ToList().ForEach(Sub(s) s.Delete())
        End Sub

        Public Function Duplicate() As ShapeRange
            Return New ShapeRange(List.Select(Function(s) s.Duplicate()(1)).ToList())
        End Function

        Public Sub ZOrder(ByVal ZOrderCmd As MsoZOrderCmd)
            List.ForEach(Sub(s) s.ZOrder(ZOrderCmd))
        End Sub

        ''' <summary>Selects these shapes in the active window.</summary>
        Public Sub [Select](Optional ByVal Replace As MsoTriState = MsoTriState.msoTrue)
            Dim window As DocumentWindow = Application.Current.ActiveWindow
            If window Is Nothing Then Return
            Dim shapes As New List(Of Shape)
            If Replace = MsoTriState.msoFalse AndAlso window.Selection.Type = PpSelectionType.ppSelectionShapes Then shapes.AddRange(window.Selection.ShapeRange.List)
            shapes.AddRange(List.Where(Function(s) Not shapes.Contains(s)))
            window.Selection.SetShapes(shapes)
        End Sub

        Public Function Group() As Shape
            Dim holder As Shapes = First.Container
            ' The group keeps the Shape defaults, so HasTextFrame reads msoTrue and the name
            ' becomes "Shape n". In PowerPoint a group reports msoFalse for HasTextFrame and is
            ' named "Group n".
            Dim groupShape As New Shape With {.Type = MsoShapeType.msoGroup, .Left = List.Min(Function(s) s.Left), .Top = List.Min(Function(s) s.Top)}
            groupShape.Width = List.Max(Function(s) s.Left + s.Width) - groupShape.Left
            groupShape.Height = List.Max(Function(s) s.Top + s.Height) - groupShape.Top
            For Each s As Shape In List
                holder.List.Remove(s)
                groupShape.GroupItems.List.Add(s)
            Next
            Return holder.AddShape(groupShape)
        End Function
    End Class

End Namespace

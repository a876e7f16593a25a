' Stand-in for PowerPoint's file format and clipboard: presentations and templates are saved and
' opened as plain XML of the in-memory model; Copy and Paste go through an in-process clipboard.
' Not PowerPoint's format.

Namespace Microsoft.Office.Interop.PowerPoint

    ''' <summary>The in-process clipboard: copied shapes or slides, kept as XML so that later changes don't reach them.</summary>
    Friend Module Clipboard
        Private copiedShapes As New List(Of XElement)
        Private copiedSlides As New List(Of Slide)

        Sub Put(ByVal shapes As ShapeRange)
            copiedShapes = shapes.List.Select(Function(s) ShapeXml.Write(s)).ToList()
            copiedSlides = New List(Of Slide)
        End Sub

        Sub Put(ByVal slides As SlideRange)
            copiedSlides = slides.List.Cast(Of Slide).ToList()
            copiedShapes = New List(Of XElement)
        End Sub

        Function Shapes() As IEnumerable(Of Shape)
            Return copiedShapes.Select(Function(x) ShapeXml.Read(x)).ToList()
        End Function

        Function Slides() As IEnumerable(Of Slide)
            Return copiedSlides
        End Function
    End Module

    Friend Module ShapeXml
        ''' <summary>Writes the public read-write properties of plain types as attributes.</summary>
        Sub WriteProps(ByVal source As Object, ByVal target As XElement)
            ' Only public read-write, non-indexed properties of primitive, enum or String type
            ' become attributes. Any other state on the object is lost on save, copy and Clone,
            ' unlike PowerPoint's files and clipboard.
            For Each p As PropertyInfo In source.GetType().GetProperties()
                If p.CanRead AndAlso p.CanWrite AndAlso p.GetIndexParameters().Length = 0 AndAlso (p.PropertyType.IsPrimitive OrElse p.PropertyType.IsEnum OrElse p.PropertyType Is GetType(String)) Then
                    target.SetAttributeValue(p.Name, Convert.ToString(p.GetValue(source, Nothing), Globalization.CultureInfo.InvariantCulture))
                End If
            Next
        End Sub

        Sub ReadProps(ByVal target As Object, ByVal source As XElement)
            If source Is Nothing Then Return
            For Each a As XAttribute In source.Attributes()
                Dim p As PropertyInfo = target.GetType().GetProperty(a.Name.LocalName)
                If p Is Nothing OrElse Not p.CanWrite Then Continue For
                Dim value As Object = If(p.PropertyType.IsEnum, [Enum].Parse(p.PropertyType, a.Value), Convert.ChangeType(a.Value, p.PropertyType, Globalization.CultureInfo.InvariantCulture))
                p.SetValue(target, value, Nothing)
            Next
        End Sub

        Function Element(ByVal name As String, ByVal source As Object) As XElement
            Dim x As New XElement(name)
            WriteProps(source, x)
            Return x
        End Function

        Function WriteTags(ByVal tags As Tags) As IEnumerable(Of XElement)
            Return Enumerable.Range(1, tags.Count).Select(Function(i) New XElement("tag", New XAttribute("name", tags.Name(i)), New XAttribute("value", tags.Value(i))))
        End Function

        Sub ReadTags(ByVal tags As Tags, ByVal source As XElement)
            For Each t As XElement In source.Elements("tag")
                tags.Add(t.@name, t.@value)
            Next
        End Sub

        Function Write(ByVal s As Shape) As XElement
            Dim x As XElement = Element("shape", s)
            x.SetAttributeValue("placeholder", s.PlaceholderFormat.Type.ToString())
            x.Add(WriteTags(s.Tags))
            x.Add(s.Adjustments.Values.Select(Function(v) New XElement("adj", v.ToString(Globalization.CultureInfo.InvariantCulture))))
            Dim text As XElement = Element("text", s.TextFrame)
            text.SetAttributeValue("language", s.TextFrame.LanguageID.ToString())
            text.Add(New XElement("value", s.TextFrame.Text), Element("font", s.TextFrame.Font), Element("color", s.TextFrame.Font.Color), Element("paragraph", s.TextFrame.ParagraphFormat), Element("bullet", s.TextFrame.ParagraphFormat.Bullet))
            For i As Integer = 0 To s.TextFrame.Text.Length - 1
                If s.TextFrame.FontNames(i) IsNot Nothing OrElse s.TextFrame.Languages(i) <> 0 Then text.Add(New XElement("own", New XAttribute("at", i), New XAttribute("font", If(s.TextFrame.FontNames(i), "")), New XAttribute("language", s.TextFrame.Languages(i).ToString())))
            Next
            x.Add(text)
            x.Add(s.GroupItems.List.Select(Function(g) Write(g)))
            Return x
        End Function

        Function Read(ByVal x As XElement) As Shape
            Dim s As New Shape
            ReadProps(s, x)
            s.PlaceholderFormat.Type = CType([Enum].Parse(GetType(PpPlaceholderType), If(x.@placeholder, "ppPlaceholderMixed")), PpPlaceholderType)
            ReadTags(s.Tags, x)
            s.Adjustments.Values.AddRange(x.Elements("adj").Select(Function(a) Single.Parse(a.Value, Globalization.CultureInfo.InvariantCulture)))
            Dim text As XElement = x.Element("text")
            If text IsNot Nothing Then
                ReadProps(s.TextFrame, text)
                If text.@language IsNot Nothing Then s.TextFrame.LanguageID = CType([Enum].Parse(GetType(MsoLanguageID), text.@language), MsoLanguageID)
                s.TextFrame.Text = If(text.Element("value")?.Value, "")
                For Each own As XElement In text.Elements("own")
                    s.TextFrame.FontNames(CInt(own.@at)) = If(own.@font = "", Nothing, own.@font)
                    s.TextFrame.Languages(CInt(own.@at)) = CType([Enum].Parse(GetType(MsoLanguageID), own.@language), MsoLanguageID)
                Next
                ReadProps(s.TextFrame.Font, text.Element("font"))
                ReadProps(s.TextFrame.Font.Color, text.Element("color"))
                ReadProps(s.TextFrame.ParagraphFormat, text.Element("paragraph"))
                ReadProps(s.TextFrame.ParagraphFormat.Bullet, text.Element("bullet"))
            End If
            For Each child As XElement In x.Elements("shape")
                Dim member As Shape = Read(child)
                member.Parent = s
                s.GroupItems.List.Add(member)
            Next
            Return s
        End Function

        Function Clone(ByVal s As Shape) As Shape
            Return Read(Write(s))
        End Function
    End Module

    Friend Module PresentationXml

        Private Sub WriteBase(ByVal source As SlideBase, ByVal x As XElement)
            x.SetAttributeValue("name", source.Name)
            x.Add(WriteTags(source.Tags))
            Dim hf As XElement = Element("headersFooters", source.HeadersFooters)
            hf.Add(Element("slideNumber", source.HeadersFooters.SlideNumber), Element("footer", source.HeadersFooters.Footer), Element("date", source.HeadersFooters.DateAndTime))
            x.Add(hf)
            x.Add(New XElement("timeline", source.TimeLine.MainSequence.Effects.Select(Function(e) New XElement("effect", New XAttribute("shape", e.Shape.Name))),
                               source.TimeLine.InteractiveSequences.List.Select(Function(q) New XElement("interactive", q.Effects.Select(Function(e) New XElement("effect", New XAttribute("shape", e.Shape.Name)))))))
            x.Add(source.Shapes.List.Select(Function(s) ShapeXml.Write(s)))
        End Sub

        Private Sub ReadBase(ByVal target As SlideBase, ByVal x As XElement)
            target.Name = If(x.@name, "")
            ReadTags(target.Tags, x)
            Dim hf As XElement = x.Element("headersFooters")
            If hf IsNot Nothing Then
                ReadProps(target.HeadersFooters, hf)
                ReadProps(target.HeadersFooters.SlideNumber, hf.Element("slideNumber"))
                ReadProps(target.HeadersFooters.Footer, hf.Element("footer"))
                ReadProps(target.HeadersFooters.DateAndTime, hf.Element("date"))
            End If
            For Each s As XElement In x.Elements("shape")
                target.Shapes.AddShape(ShapeXml.Read(s))
            Next
            Dim timeline As XElement = x.Element("timeline")
            If timeline Is Nothing Then Return
            For Each e As XElement In timeline.Elements("effect")
                target.TimeLine.MainSequence.AddEffect(target.Shapes.List.FirstOrDefault(Function(s) s.Name = e.@shape), 0)
            Next
            For Each q As XElement In timeline.Elements("interactive")
                Dim sequence As Sequence = target.TimeLine.InteractiveSequences.Add()
                For Each e As XElement In q.Elements("effect")
                    sequence.AddEffect(target.Shapes.List.FirstOrDefault(Function(s) s.Name = e.@shape), 0)
                Next
            Next
        End Sub

        Private Function WriteLayout(ByVal layout As CustomLayout) As XElement
            Dim x As New XElement("layout")
            WriteBase(layout, x)
            Return x
        End Function

        Private Function ReadLayout(ByVal x As XElement) As CustomLayout
            Dim layout As New CustomLayout
            ReadBase(layout, x)
            Return layout
        End Function

        Private Function WriteSlide(ByVal slide As Slide) As XElement
            Dim x As New XElement("slide", New XAttribute("id", slide.SlideID), New XAttribute("design", slide.Design.Name), New XAttribute("layout", slide.CustomLayout.Name))
            WriteBase(slide, x)
            Dim notes As New XElement("notes")
            WriteBase(CType(slide.NotesPage(1), SlideBase), notes)
            x.Add(notes)
            Return x
        End Function

        Private Function ReadSlide(ByVal x As XElement, ByVal pres As Presentation) As Slide
            Dim slide As New Slide With {.SlideID = CInt(x.@id)}
            ReadBase(slide, x)
            If x.Element("notes") IsNot Nothing Then ReadBase(CType(slide.NotesPage(1), SlideBase), x.Element("notes"))
            Dim design As Design = If(pres.Designs.List.FirstOrDefault(Function(d) d.Name = x.@design), pres.Designs(1))
            slide.CustomLayout = If(design.SlideMaster.CustomLayouts.List.FirstOrDefault(Function(l) l.Name = x.@layout), design.SlideMaster.CustomLayouts(1))
            Return slide
        End Function

        Function Write(ByVal pres As Presentation) As XElement
            Dim root As XElement = Element("presentation", pres.PageSetup)
            root.Add(WriteTags(pres.Tags))
            For Each d As Design In pres.Designs.List
                Dim master As New XElement("master")
                WriteBase(d.SlideMaster, master)
                Dim body As TextStyle = d.SlideMaster.TextStyles(PpTextStyleType.ppBodyStyle)
                Dim style As XElement = Element("bodyStyle", body.TextFrame)
                style.Add(body.Levels.List.Select(Function(l) New XElement("level", Element("font", l.Font), Element("paragraph", l.ParagraphFormat))))
                master.Add(style)
                master.Add(d.SlideMaster.CustomLayouts.List.Select(Function(l) WriteLayout(l)))
                root.Add(New XElement("design", New XAttribute("name", d.Name), New XAttribute("preserved", d.Preserved.ToString()), master))
            Next
            root.Add(pres.Slides.List.Select(Function(s) WriteSlide(s)))
            root.Add(pres.CustomXMLParts.Parts.Select(Function(p) New XElement("customXml", p.XML)))
            Return root
        End Function

        Function Read(ByVal root As XElement) As Presentation
            Dim pres As New Presentation
            ReadProps(pres.PageSetup, root)
            ReadTags(pres.Tags, root)
            For Each dx As XElement In root.Elements("design")
                Dim d As Design = pres.Designs.Add(dx.@name)
                d.Preserved = CType([Enum].Parse(GetType(MsoTriState), If(dx.@preserved, "msoFalse")), MsoTriState)
                Dim master As XElement = dx.Element("master")
                ReadBase(d.SlideMaster, master)
                Dim style As XElement = master.Element("bodyStyle")
                If style IsNot Nothing Then
                    Dim body As TextStyle = d.SlideMaster.TextStyles(PpTextStyleType.ppBodyStyle)
                    ReadProps(body.TextFrame, style)
                    Dim i As Integer = 1
                    For Each level As XElement In style.Elements("level")
                        ReadProps(body.Levels(i).Font, level.Element("font"))
                        ReadProps(body.Levels(i).ParagraphFormat, level.Element("paragraph"))
                        i += 1
                    Next
                End If
                For Each lx As XElement In master.Elements("layout")
                    d.SlideMaster.CustomLayouts.Append(ReadLayout(lx))
                Next
            Next
            For Each sx As XElement In root.Elements("slide")
                pres.Slides.Insert(ReadSlide(sx, pres), pres.Slides.Count + 1)
            Next
            For Each cx As XElement In root.Elements("customXml")
                pres.CustomXMLParts.Add(cx.Value)
            Next
            Return pres
        End Function

        Function Load(ByVal fileName As String) As Presentation
            Dim pres As Presentation = Read(XElement.Load(fileName))
            pres.FullName = fileName
            Return pres
        End Function

        Sub Save(ByVal pres As Presentation, ByVal fileName As String)
            Write(pres).Save(fileName)
        End Sub

        Function CloneLayout(ByVal layout As CustomLayout) As CustomLayout
            Dim copy As CustomLayout = ReadLayout(WriteLayout(layout))
            copy.Master = layout.Master
            copy.Name = "1_" & layout.Name
            Return copy
        End Function

        ''' <summary>A copy of the slide for another presentation: it takes that presentation's layout of the same name, else its first.</summary>
        Function CloneSlide(ByVal slide As Slide, ByVal target As Presentation) As Slide
            Dim x As XElement = WriteSlide(slide)
            If Not target.Designs.List.Any(Function(d) d.Name = x.@design) Then x.SetAttributeValue("design", target.Designs(1).Name)
            Dim copy As Slide = ReadSlide(x, target)
            If copy.CustomLayout.Name <> slide.CustomLayout.Name AndAlso target.Designs.List.Count > 0 Then
                copy.CustomLayout = If(target.SlideMaster.CustomLayouts.List.FirstOrDefault(Function(l) l.Name = slide.CustomLayout.Name), copy.CustomLayout)
            End If
            Return copy
        End Function

        ''' <summary>A new slide takes copies of its layout's placeholders.</summary>
        Sub FillFromLayout(ByVal slide As Slide)
            For Each p As Shape In slide.CustomLayout.Shapes.List.Where(Function(s) s.Type = MsoShapeType.msoPlaceholder)
                Dim copy As Shape = ShapeXml.Clone(p)
                copy.TextFrame.Text = ""
                slide.Shapes.AddShape(copy)
            Next
        End Sub

        ''' <summary>SlideReset: each placeholder takes the place and size of the layout's placeholder of its type; missing ones are added.</summary>
        Sub ResetSlide(ByVal slide As Slide)
            Dim taken As New List(Of Shape)
            For Each p As Shape In slide.CustomLayout.Shapes.List.Where(Function(s) s.Type = MsoShapeType.msoPlaceholder)
                ' Each slide placeholder follows one layout placeholder: the one of its type and "name" tag, else the first of its type still free.
                Dim free As List(Of Shape) = slide.Shapes.List.Where(Function(s) s.Type = MsoShapeType.msoPlaceholder AndAlso s.PlaceholderFormat.Type = p.PlaceholderFormat.Type AndAlso Not taken.Contains(s)).ToList()
                Dim mine As Shape = If(free.FirstOrDefault(Function(s) s.Tags("name") = p.Tags("name")), free.FirstOrDefault())
                If mine Is Nothing Then
                    mine = slide.Shapes.AddShape(ShapeXml.Clone(p))
                    mine.TextFrame.Text = ""
                End If
                taken.Add(mine)
                ' Only position and size are taken from the layout placeholder; PowerPoint's slide
                ' reset also restores the placeholder's formatting.
                mine.Left = p.Left
                mine.Top = p.Top
                mine.Width = p.Width
                mine.Height = p.Height
            Next
        End Sub
    End Module

End Namespace

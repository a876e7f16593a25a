' Stand-in for PowerPoint's main window: the ribbon built from the add-in's customUI XML, the
' active presentation's slides and the current slide's shapes, the task panes, and a host menu.

Namespace PowerPointStandIn

    Public Class HostWindow
        Inherits Form

        Private ReadOnly session As HostSession
        Private ReadOnly ribbonTabs As New TabControl With {.Dock = DockStyle.Top, .Height = 130}
        Private ReadOnly slideList As New ListBox With {.Dock = DockStyle.Left, .Width = 160}
        Private ReadOnly shapeList As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = True, .HideSelection = False}
        Private ReadOnly textBox As New TextBox With {.Dock = DockStyle.Bottom}
        Private ReadOnly paneHost As New Panel With {.Dock = DockStyle.Right, .Width = 0}
        Private ReadOnly ribbonControls As New Dictionary(Of String, ToolStripItem)
        Private filling As Boolean

        Public Sub New(ByVal session As HostSession)
            Me.session = session
            Text = "PowerPoint (stand-in) - FenneRix"
            Width = 1100
            Height = 700
            For Each column As String In {"Name", "Type", "Tags", "Left", "Top", "Width", "Height", "Text"}
                shapeList.Columns.Add(column, 90)
            Next
            Controls.Add(shapeList)
            Controls.Add(textBox)
            Controls.Add(slideList)
            Controls.Add(paneHost)
            Controls.Add(ribbonTabs)
            Controls.Add(BuildMenu())
            BuildRibbon()
            ' Every Invalidated event asks all controls again, whether it comes from Invalidate or
            ' InvalidateControl. Office asks only the control that InvalidateControl names.
            AddHandler session.RibbonUI.Invalidated, Sub(id) RefreshRibbon()
            AddHandler session.Factory.TaskPanes.Changed, Sub() DockPanes()
            AddHandler slideList.SelectedIndexChanged, AddressOf SlideChosen
            AddHandler shapeList.SelectedIndexChanged, AddressOf ShapesChosen
            AddHandler textBox.MouseUp, AddressOf TextChosen
            AddHandler textBox.KeyUp, AddressOf TextChosen
            Dim timer As New Timer With {.Interval = 1000, .Enabled = True}
            AddHandler timer.Tick, Sub() RefreshDocument()
            DockPanes()
            RefreshDocument()
        End Sub

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            session.Shutdown()
            ' The add-in's closed dialogs, owned by this window, are finalized while it still stands.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            MyBase.OnFormClosed(e)
        End Sub

        Private Function BuildMenu() As MenuStrip
            Dim menu As New MenuStrip
            Dim file As New ToolStripMenuItem("File")
            file.DropDownItems.Add("New", Nothing, Sub() session.Application.Presentations.Add())
            file.DropDownItems.Add("Open...", Nothing, Sub()
                                                          Using dialog As New OpenFileDialog
                                                              If dialog.ShowDialog(Me) = DialogResult.OK Then session.Application.Presentations.Open(dialog.FileName)
                                                          End Using
                                                      End Sub)
            file.DropDownItems.Add("Save as...", Nothing, Sub()
                                                             Using dialog As New SaveFileDialog
                                                                 If dialog.ShowDialog(Me) = DialogResult.OK Then session.Application.ActivePresentation.SaveAs(dialog.FileName)
                                                             End Using
                                                         End Sub)
            file.DropDownItems.Add("Close presentation", Nothing, Sub() session.Application.ActivePresentation.Close())
            file.DropDownItems.Add("Print", Nothing, Sub() session.Application.PrintActivePresentation())
            Dim show As New ToolStripMenuItem("Slide show")
            show.DropDownItems.Add("Start", Nothing, Sub() session.Application.StartSlideShow())
            show.DropDownItems.Add("End", Nothing, Sub() session.Application.EndSlideShow())
            menu.Items.Add(file)
            menu.Items.Add(show)
            Return menu
        End Function

        Private Sub Run(ByVal action As Action)
            Try
                action()
            Catch ex As Exception
                MessageBox.Show(Me, ex.InnerException?.Message & ex.Message, "Stand-in host")
            End Try
            RefreshDocument()
            RefreshRibbon()
        End Sub

        ''' <summary>Tabs and groups become tab pages and tool strips; menus become drop-downs.</summary>
        Private Sub BuildRibbon()
            If session.CustomUI Is Nothing Then Return
            ' Tabs and groups are built once. Their labels are asked only here, and their
            ' getVisible or getEnabled callbacks are never called, while Office honours those on
            ' tabs and groups too.
            For Each tab As XElement In session.CustomUI.Descendants(HostSession.ns + "tab")
                Dim page As New TabPage(If(Label(tab), "Tab"))
                Dim strip As New ToolStrip With {.Dock = DockStyle.Fill, .LayoutStyle = ToolStripLayoutStyle.Flow}
                For Each group As XElement In tab.Elements(HostSession.ns + "group")
                    strip.Items.Add(New ToolStripLabel("[" & If(Label(group), "") & "]"))
                    For Each element As XElement In group.Elements()
                        Dim item As ToolStripItem = BuildItem(element, False)
                        If item IsNot Nothing Then strip.Items.Add(item)
                    Next
                Next
                page.Controls.Add(strip)
                ribbonTabs.TabPages.Add(page)
            Next
            RefreshRibbon()
        End Sub

        Private Function Label(ByVal element As XElement) As String
            If element.@getLabel IsNot Nothing AndAlso element.@id IsNot Nothing Then
                Try
                    Return CStr(session.Call(element.@getLabel, New RibbonControl(element.@id)))
                Catch ex As Exception
                End Try
            End If
            Return If(element.@label, element.@id)
        End Function

        Private Function BuildItem(ByVal element As XElement, ByVal inMenu As Boolean) As ToolStripItem
            Dim id As String = element.@id
            Dim item As ToolStripItem = Nothing
            ' Other elements, such as checkBox, splitButton, comboBox, box or labelControl, give
            ' Nothing and are left out of the strip, where Office would show them.
            Select Case element.Name.LocalName
                Case "button", "toggleButton"
                    Dim click As EventHandler = Sub() Run(Sub() session.Click(id))
                    item = If(inMenu, CType(New ToolStripMenuItem(Label(element), Nothing, click), ToolStripItem), New ToolStripButton(Label(element), Nothing, click))
                Case "menu", "gallery"
                    Dim menu As New ToolStripMenuItem(Label(element))
                    For Each child As XElement In element.Elements()
                        Dim sub1 As ToolStripItem = BuildItem(child, True)
                        If sub1 IsNot Nothing Then menu.DropDownItems.Add(sub1)
                    Next
                    If element.Name.LocalName = "gallery" AndAlso element.@getItemCount IsNot Nothing Then
                        Dim count As Integer = CInt(session.Call(element.@getItemCount, New RibbonControl(id)))
                        For i As Integer = 0 To count - 1
                            Dim index As Integer = i
                            ' Gallery items are labelled from getItemSupertip, or "Item 1", "Item
                            ' 2" and so on, and their count is asked only once, when the ribbon is
                            ' built. Office labels items through getItemLabel and asks
                            ' getItemCount again after invalidation.
                            Dim tip As String = If(element.@getItemSupertip Is Nothing, "Item " & (i + 1), CStr(session.Call(element.@getItemSupertip, New RibbonControl(id), i)))
                            menu.DropDownItems.Add(tip, Nothing, Sub() Run(Sub() session.ClickItem(id, index)))
                        Next
                    End If
                    item = If(inMenu, CType(menu, ToolStripItem), ToDropDown(menu))
                Case "dynamicMenu"
                    Dim menu As New ToolStripMenuItem(Label(element))
                    menu.DropDownItems.Add("...")
                    AddHandler menu.DropDownOpening, Sub()
                                                         ' getContent is called on every opening, as if
                                                         ' invalidateContentOnDrop were set. Otherwise Office
                                                         ' keeps a dynamic menu's content until the menu is
                                                         ' invalidated.
                                                         menu.DropDownItems.Clear()
                                                         Try
                                                             For Each child As XElement In session.Content(id).Elements()
                                                                 Dim sub1 As ToolStripItem = BuildItem(child, True)
                                                                 If sub1 IsNot Nothing Then menu.DropDownItems.Add(sub1)
                                                             Next
                                                             RefreshRibbon()
                                                         Catch ex As Exception
                                                         End Try
                                                     End Sub
                    item = If(inMenu, CType(menu, ToolStripItem), ToDropDown(menu))
                Case "menuSeparator", "separator"
                    item = New ToolStripSeparator
            End Select
            If item IsNot Nothing AndAlso id IsNot Nothing Then
                item.Tag = element
                ribbonControls(id) = item
            End If
            Return item
        End Function

        Private Function ToDropDown(ByVal menu As ToolStripMenuItem) As ToolStripItem
            Dim dropDown As New ToolStripDropDownButton(menu.Text)
            AddHandler dropDown.DropDownOpening, Sub() menu.GetType().GetMethod("OnDropDownShow", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.Invoke(menu, {EventArgs.Empty})
            dropDown.DropDown = menu.DropDown
            Return dropDown
        End Function

        ''' <summary>Asks getLabel, getEnabled, getVisible and getPressed again.</summary>
        Private Sub RefreshRibbon()
            For Each pair As KeyValuePair(Of String, ToolStripItem) In ribbonControls
                Dim element As XElement = CType(pair.Value.Tag, XElement)
                Try
                    If element.@getLabel IsNot Nothing Then pair.Value.Text = Label(element)
                    If element.@getEnabled IsNot Nothing Then pair.Value.Enabled = CBool(session.Get(pair.Key, "getEnabled"))
                    If element.@getVisible IsNot Nothing Then pair.Value.Visible = CBool(session.Get(pair.Key, "getVisible"))
                    If element.@getPressed IsNot Nothing AndAlso (TypeOf pair.Value Is ToolStripButton OrElse TypeOf pair.Value Is ToolStripMenuItem) Then CallByName(pair.Value, "Checked", CallType.Let, CBool(session.Get(pair.Key, "getPressed")))
                Catch ex As Exception
                End Try
            Next
        End Sub

        Private Sub DockPanes()
            paneHost.Controls.Clear()
            Dim width As Integer = 0
            For Each pane As Microsoft.Office.Tools.CustomTaskPane In session.Factory.TaskPanes.Panes.Where(Function(p) p.Visible)
                pane.Control.Dock = DockStyle.Top
                paneHost.Controls.Add(pane.Control)
                width = Math.Max(width, pane.Width)
            Next
            paneHost.Width = width
        End Sub

        Private Function Window() As PowerPoint.DocumentWindow
            Return session.Application.ActiveWindow
        End Function

        ''' <summary>Shows the active presentation's slides and the current slide's shapes.</summary>
        Private Sub RefreshDocument()
            If filling Then Return
            filling = True
            Try
                Dim w As PowerPoint.DocumentWindow = Window()
                Dim slides As New List(Of String)
                If w IsNot Nothing Then
                    For Each s As PowerPoint.Slide In w.Presentation.Slides
                        slides.Add(s.SlideIndex & ": " & s.CustomLayout.Name)
                    Next
                End If
                If Not slides.SequenceEqual(slideList.Items.Cast(Of String)) Then
                    slideList.Items.Clear()
                    slideList.Items.AddRange(slides.ToArray())
                End If
                If w IsNot Nothing AndAlso w.Presentation.Slides.Count > 0 Then slideList.SelectedIndex = CType(w.View.Slide, PowerPoint.Slide).SlideIndex - 1
                Dim rows As New List(Of String())
                If w IsNot Nothing AndAlso w.Presentation.Slides.Count > 0 Then
                    For Each s As PowerPoint.Shape In CType(w.View.Slide, PowerPoint.Slide).Shapes
                        Dim tags As String = String.Join(" ", Enumerable.Range(1, s.Tags.Count).Select(Function(i) s.Tags.Name(i) & "=" & s.Tags.Value(i)))
                        rows.Add({s.Name, s.Type.ToString(), tags, CStr(s.Left), CStr(s.Top), CStr(s.Width), CStr(s.Height), s.TextFrame.TextRange.Text})
                    Next
                End If
                Dim shown As List(Of String) = shapeList.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(x) x.Text))).ToList()
                If Not rows.Select(Function(r) String.Join("|", r)).SequenceEqual(shown) Then
                    shapeList.Items.Clear()
                    For Each r As String() In rows
                        shapeList.Items.Add(New ListViewItem(r))
                    Next
                End If
            Catch ex As Exception
            Finally
                filling = False
            End Try
        End Sub

        Private Sub SlideChosen(ByVal sender As Object, ByVal e As EventArgs)
            If filling OrElse Window() Is Nothing OrElse slideList.SelectedIndex < 0 Then Return
            Window().View.GotoSlide(slideList.SelectedIndex + 1)
            RefreshDocument()
        End Sub

        ''' <summary>Selecting shapes in the list selects them in the window and raises WindowSelectionChange.</summary>
        Private Sub ShapesChosen(ByVal sender As Object, ByVal e As EventArgs)
            If filling OrElse Window() Is Nothing Then Return
            Dim slide As PowerPoint.Slide = CType(Window().View.Slide, PowerPoint.Slide)
            Dim names As Object() = shapeList.SelectedItems.Cast(Of ListViewItem).Select(Function(i) CObj(i.Index + 1)).ToArray()
            If names.Length = 0 Then
                Window().Selection.Unselect()
            Else
                slide.Shapes.Range(names).Select()
                If names.Length = 1 Then textBox.Text = slide.Shapes(names(0)).TextFrame.TextRange.Text
            End If
            RefreshRibbon()
        End Sub

        ''' <summary>Marking text in the box selects that text of the one selected shape.</summary>
        Private Sub TextChosen(ByVal sender As Object, ByVal e As EventArgs)
            If Window() Is Nothing OrElse shapeList.SelectedItems.Count <> 1 OrElse textBox.SelectionLength = 0 Then Return
            Dim slide As PowerPoint.Slide = CType(Window().View.Slide, PowerPoint.Slide)
            slide.Shapes(shapeList.SelectedItems(0).Index + 1).TextFrame.TextRange.Characters(textBox.SelectionStart + 1, textBox.SelectionLength).Select()
            RefreshRibbon()
        End Sub
    End Class

End Namespace

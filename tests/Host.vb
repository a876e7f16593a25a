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

    ''' <summary>
    ''' A new presentation from the shipped template, its first slide current. The session's first
    ''' window shows the add-in's activator (and info), closed as a user would.
    ''' </summary>
    Public Function NewPresentation() As PowerPoint.Presentation
        Using New DialogAnswer(DialogResult.Cancel)
            Session.Click("newPres")
        End Using
        Return Session.Application.ActivePresentation
    End Function
End Module

''' <summary>Answers the next modal dialogs (message boxes and forms) the way a user would.</summary>
Public Class DialogAnswer
    Implements IDisposable
    Private ReadOnly timer As New Timer With {.Interval = 200}
    ''' <summary>The texts of the dialogs seen, in order.</summary>
    Public ReadOnly Seen As New List(Of String)

    ''' <summary>answer gets each modal form and may fill it in; its DialogResult then closes it.</summary>
    Public Sub New(ByVal answer As Func(Of Form, DialogResult))
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal AndAlso f.Visible Then
                                           Dim message = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                           Seen.Add(f.Text & ": " & If(message?.GetValue(f), String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text))))
                                           f.DialogResult = answer(f)
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    Public Sub New(ByVal result As DialogResult)
        Me.New(Function(f) result)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class

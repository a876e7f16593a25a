' Fills a PowerPoint task pane's buttons with symbol characters and, when one is clicked, inserts
' that character into the text selected in the active window. The constructor sets each button's
' label. The Load handler wires every button in the four panels to one of three click handlers,
' chosen by panel and button name. Each handler packs the button and a font key into a params
' value for insertSymbol. insertSymbol turns the key into a font name, uses the label's first
' character code as the symbol code, and always finishes by calling the add-in's undo
' registration.
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports Office = Microsoft.Office.Core

Public Class taskPaneSymbols
    ''' <summary>
    ''' Carries the clicked button and a font key; insertSymbol recognises only "normal", "symbol"
    ''' and "wingdings3", and any other key inserts nothing.
    ''' </summary>
    Public Structure params
        Public btn As Button
        Public name As String
    End Structure

    ''' <summary>
    ''' Runs after the constructor has labelled the buttons; the handlers read the label at click
    ''' time, not here. Each control in the four panels is expected to be a Button, since each loop
    ''' variable is typed Button.
    ''' </summary>
    Private Sub taskPaneSymbols_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Greek alphabet: click event handlers
        For Each Button As Button In Me.panelGreek.Controls
            AddHandler Button.Click, AddressOf Me.normal
        Next
        'Math symbols: click event handlers
        For Each Button As Button In Me.panelMath.Controls
            AddHandler Button.Click, AddressOf Me.normal
        Next
        'Arrows: Handle special cases; click event handlers
        For Each Button As Button In Me.panelArrows.Controls
            ' The button name alone decides the font, so renaming ButtonA25 to ButtonA28 would
            ' send them to Wingdings 3 instead of Symbol.
            Select Case Button.Name
                Case "ButtonA25", "ButtonA26", "ButtonA27", "ButtonA28"
                    'Other symbol fonts: Symbol
                    AddHandler Button.Click, AddressOf Me.symbol
                Case Else
                    'Other symbol fonts: Wingdings 3
                    AddHandler Button.Click, AddressOf Me.wingdings3
            End Select
        Next
        'Miscellaneous symbols: handle special cases and set click event handlers
        For Each Button As Button In Me.panelMisc.Controls
            Select Case Button.Name
                Case "ButtonS27", "ButtonS28"
                    'Other symbol fonts: Symbol
                    AddHandler Button.Click, AddressOf Me.symbol
                Case Else
                    'Other symbol fonts: Arial
                    AddHandler Button.Click, AddressOf Me.normal
            End Select
        Next
        'Force visibility of Panel-Controls without affecting controls on child-controls
        Dim childControl As Object
        ' Only direct children of the pane are checked, so panels nested inside other controls
        ' keep their own Visible setting.
        For Each childControl In Me.Controls
            If (TypeOf childControl Is Panel) Then
                DirectCast(childControl, Panel).Visible = True
            End If
        Next
    End Sub

    Private Sub wingdings3(sender As Object, e As EventArgs)
        Dim p As params
        ' TryCast yields Nothing for a sender that is not a Button; insertSymbol then throws when
        ' it reads the label, and its Catch logs that.
        p.btn = TryCast(sender, Button)
        p.name = "wingdings3"
        insertSymbol(p)
    End Sub

#Region "Click event handlers"

    Private Sub symbol(sender As Object, e As EventArgs)
        Dim p As params
        p.btn = TryCast(sender, Button)
        p.name = "symbol"
        insertSymbol(p)
    End Sub

    Private Sub normal(sender As Object, e As EventArgs)
        Dim p As params
        p.btn = TryCast(sender, Button)
        p.name = "normal"
        insertSymbol(p)
    End Sub

#Region "Private Sub"

    ''' <summary>
    ''' Maps the font key to a font name and inserts the label's character at the selection. Errors
    ''' are logged rather than raised, and the undo call in Finally runs whatever happens.
    ''' </summary>
    Private Sub insertSymbol(p As params)
        Try
            Dim sel As PowerPoint.Selection = Globals.ThisAddIn.Application.ActiveWindow.Selection
            ' Any other selection type is ignored, apart from the undo registration in Finally.
            If sel.Type = PowerPoint.PpSelectionType.ppSelectionText Then
                Dim t As PowerPoint.TextRange = Nothing
                Select Case p.name
                    Case "normal"
                        ' AscW reads only the first character of the label. For ButtonA9, "1"
                        ' gives 49, and code 49 is what gets inserted in Wingdings 3. The msoTrue
                        ' argument marks the code as Unicode.
                        t = sel.TextRange.InsertSymbol("Arial", AscW(p.btn.Text), Office.MsoTriState.msoTrue)
                    Case "symbol"
                        t = sel.TextRange.InsertSymbol("Symbol", AscW(p.btn.Text), Office.MsoTriState.msoTrue)
                    Case "wingdings3"
                        t = sel.TextRange.InsertSymbol("Wingdings 3", AscW(p.btn.Text), Office.MsoTriState.msoTrue)
                End Select
                If Not t Is Nothing Then
                    ' InsertAfter returns the range holding the new space. Selecting that range
                    ' and then replacing the space with nothing leaves the selection just after
                    ' the symbol.
                    t = t.InsertAfter(" ")
                    t.Select()
                    t.Replace(" ", "")
                End If
            End If
        Catch ex As Exception
            ' Logging is wrapped again so that a failing log writer cannot raise out of a click
            ' handler.
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message, ex.StackTrace)
            Catch exI As Exception
            End Try
        Finally
            Globals.ThisAddIn.myHelpers.registerUndo()
        End Try
    End Sub

#End Region

#End Region

#Region "Constructors"

    ' Sub New
    Public Sub New()
        ' Must come first, because the button fields are created by InitializeComponent and would
        ' still be Nothing before it.
        MyClass.InitializeComponent()
        ' Greek alphabet
        ButtonG1.Text = "α"
        ButtonG2.Text = "β"
        ButtonG3.Text = "γ"
        ButtonG4.Text = "δ"
        ButtonG5.Text = "ε"
        ButtonG6.Text = "ζ"
        ButtonG7.Text = "η"
        ButtonG8.Text = "θ"
        ButtonG9.Text = "ι"
        ButtonG10.Text = "κ"
        ButtonG11.Text = "λ"
        ButtonG12.Text = "μ"
        ButtonG13.Text = "ν"
        ButtonG14.Text = "ξ"
        ButtonG15.Text = "ο"
        ButtonG16.Text = "π"
        ButtonG17.Text = "ρ"
        ButtonG18.Text = "σ"
        ButtonG19.Text = "τ"
        ButtonG20.Text = "υ"
        ButtonG21.Text = "φ"
        ButtonG22.Text = "χ"
        ButtonG23.Text = "ψ"
        ButtonG24.Text = "ω"
        ButtonG25.Text = "Γ"
        ButtonG26.Text = "Δ"
        ButtonG27.Text = "Σ"
        ButtonG28.Text = "Ω"
        ' Math Symbols
        ButtonM1.Text = "+"
        ButtonM2.Text = "-"
        ButtonM3.Text = "×"
        ButtonM4.Text = "÷"
        ButtonM5.Text = "≈"
        ButtonM6.Text = "≠"
        ButtonM7.Text = "≡"
        ButtonM8.Text = "≤"
        ButtonM9.Text = "≥"
        ButtonM10.Text = "∞"
        ButtonM11.Text = "√"
        ButtonM12.Text = "∑"
        ButtonM13.Text = "∫"
        ButtonM14.Text = "∏"
        ButtonM15.Text = "∆"
        ButtonM16.Text = "½"
        ButtonM17.Text = "⅓"
        ButtonM18.Text = "⅔"
        ButtonM19.Text = "¼"
        ButtonM20.Text = "¾"
        ButtonM21.Text = "⅕"
        ButtonM22.Text = "⅖"
        ButtonM23.Text = "⅗"
        ButtonM24.Text = "⅘"
        ButtonM25.Text = "⅙"
        ButtonM26.Text = "⅚"
        ButtonM27.Text = "⅛"
        ButtonM28.Text = "⅜"
        ButtonM29.Text = "⅝"
        ButtonM30.Text = "⅞"
        ' Arrows
        ButtonA1.Text = """"
        ButtonA2.Text = "!"
        ButtonA3.Text = "#"
        ButtonA4.Text = "$"
        ButtonA5.Text = "%"
        ' A single "&" in button text marks a mnemonic, so "&&" is written to display one "&".
        ' AscW still reads only the first character, giving 38.
        ButtonA6.Text = "&&"
        ButtonA7.Text = "'"
        ButtonA8.Text = "("
        ButtonA9.Text = "1"
        ButtonA10.Text = "7"
        ButtonA11.Text = "D"
        ButtonA12.Text = "E"
        ButtonA13.Text = "H"
        ButtonA14.Text = "I"
        ButtonA15.Text = "J"
        ButtonA16.Text = "K"
        ButtonA17.Text = "P"
        ButtonA18.Text = "Q"
        ButtonA19.Text = "^"
        ButtonA20.Text = "_"
        ButtonA21.Text = "p"
        ButtonA22.Text = "u"
        ButtonA23.Text = "q"
        ButtonA24.Text = "t"
        ButtonA25.Text = "Ù"
        ButtonA26.Text = "Ú"
        ButtonA27.Text = "á"
        ButtonA28.Text = "ñ"
        ' Miscellaneaus
        ButtonS1.Text = "‰"
        ButtonS2.Text = "£"
        ButtonS3.Text = "¢"
        ButtonS4.Text = "¥"
        ButtonS5.Text = "©"
        ButtonS6.Text = "®"
        ButtonS7.Text = "«"
        ButtonS8.Text = "»"
        ButtonS9.Text = "Ø"
        ButtonS10.Text = "‹"
        ButtonS11.Text = "›"
        ButtonS12.Text = "*"
        ButtonS13.Text = "["
        ButtonS14.Text = "]"
        ButtonS15.Text = "\"
        ButtonS16.Text = "~"
        ButtonS17.Text = "_"
        ButtonS18.Text = "¤"
        ButtonS19.Text = "ª"
        ButtonS20.Text = "°"
        ButtonS21.Text = "º"
        ButtonS22.Text = "¿"
        ButtonS23.Text = "æ"
        ButtonS24.Text = "ñ"
        ButtonS25.Text = "Œ"
        ButtonS26.Text = "℅"
        ' ButtonS27 and ButtonS28 are inserted in Symbol by the Load handler, so these two codes
        ' are looked up in that font rather than in Arial.
        ButtonS27.Text = "Ä"
        ButtonS28.Text = "Å"
    End Sub

#End Region

End Class

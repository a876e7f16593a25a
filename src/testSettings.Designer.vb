<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class testSettings
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.radSync = New System.Windows.Forms.RadioButton()
        Me.radAsync = New System.Windows.Forms.RadioButton()
        Me.radDontLoad = New System.Windows.Forms.RadioButton()
        Me.chkUpdate = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(201, 170)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Schließen"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(120, 170)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "&OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'radSync
        '
        Me.radSync.AutoSize = True
        Me.radSync.Location = New System.Drawing.Point(36, 18)
        Me.radSync.Name = "radSync"
        Me.radSync.Size = New System.Drawing.Size(171, 17)
        Me.radSync.TabIndex = 2
        Me.radSync.TabStop = True
        Me.radSync.Text = "Präsentationen synchron laden"
        Me.radSync.UseVisualStyleBackColor = True
        '
        'radAsync
        '
        Me.radAsync.AutoSize = True
        Me.radAsync.Location = New System.Drawing.Point(36, 41)
        Me.radAsync.Name = "radAsync"
        Me.radAsync.Size = New System.Drawing.Size(177, 17)
        Me.radAsync.TabIndex = 2
        Me.radAsync.TabStop = True
        Me.radAsync.Text = "Präsentationen asynchron laden"
        Me.radAsync.UseVisualStyleBackColor = True
        '
        'radDontLoad
        '
        Me.radDontLoad.AutoSize = True
        Me.radDontLoad.Location = New System.Drawing.Point(36, 64)
        Me.radDontLoad.Name = "radDontLoad"
        Me.radDontLoad.Size = New System.Drawing.Size(155, 17)
        Me.radDontLoad.TabIndex = 2
        Me.radDontLoad.TabStop = True
        Me.radDontLoad.Text = "Keine Präsentationen laden"
        Me.radDontLoad.UseVisualStyleBackColor = True
        '
        'chkUpdate
        '
        Me.chkUpdate.AutoSize = True
        Me.chkUpdate.Location = New System.Drawing.Point(36, 108)
        Me.chkUpdate.Name = "chkUpdate"
        Me.chkUpdate.Size = New System.Drawing.Size(118, 17)
        Me.chkUpdate.TabIndex = 3
        Me.chkUpdate.Text = "Auf Updates prüfen"
        Me.chkUpdate.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 143)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Biite Auswahl treffen und PowerPoint neu starten."
        '
        'testSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(307, 213)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkUpdate)
        Me.Controls.Add(Me.radDontLoad)
        Me.Controls.Add(Me.radAsync)
        Me.Controls.Add(Me.radSync)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Name = "testSettings"
        Me.Text = "testSettings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents radSync As System.Windows.Forms.RadioButton
    Friend WithEvents radAsync As System.Windows.Forms.RadioButton
    Friend WithEvents radDontLoad As System.Windows.Forms.RadioButton
    Friend WithEvents chkUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class taskPaneDuplicateObjects
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(taskPaneDuplicateObjects))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudDistance = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudNumber = New System.Windows.Forms.NumericUpDown()
        Me.chkBottom = New System.Windows.Forms.CheckBox()
        Me.chkTop = New System.Windows.Forms.CheckBox()
        Me.chkLeft = New System.Windows.Forms.CheckBox()
        Me.chkRight = New System.Windows.Forms.CheckBox()
        CType(Me.nudDistance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.ImageKey = String.Empty
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ImageKey = String.Empty
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ImageKey = String.Empty
        Me.Label2.Name = "Label2"
        '
        'nudDistance
        '
        resources.ApplyResources(Me.nudDistance, "nudDistance")
        Me.nudDistance.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "nudDistanceOnInsertArrows", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nudDistance.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudDistance.Name = "nudDistance"
        Me.nudDistance.Value = My.MySettings.Default.nudDistanceOnInsertArrows
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ImageKey = String.Empty
        Me.Label1.Name = "Label1"
        '
        'nudNumber
        '
        resources.ApplyResources(Me.nudNumber, "nudNumber")
        Me.nudNumber.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "nudCopiesOnTpDuplicate", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nudNumber.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNumber.Name = "nudNumber"
        Me.nudNumber.Value = My.MySettings.Default.nudCopiesOnTpDuplicate
        '
        'chkBottom
        '
        resources.ApplyResources(Me.chkBottom, "chkBottom")
        Me.chkBottom.Checked = My.MySettings.Default.chkBottomOnTpDuplicate
        Me.chkBottom.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "chkBottomOnTpDuplicate", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkBottom.ImageKey = String.Empty
        Me.chkBottom.Name = "chkBottom"
        Me.chkBottom.UseVisualStyleBackColor = True
        '
        'chkTop
        '
        resources.ApplyResources(Me.chkTop, "chkTop")
        Me.chkTop.Checked = My.MySettings.Default.chkTopOnTpDuplicate
        Me.chkTop.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "chkTopOnTpDuplicate", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkTop.ImageKey = String.Empty
        Me.chkTop.Name = "chkTop"
        Me.chkTop.UseVisualStyleBackColor = True
        '
        'chkLeft
        '
        resources.ApplyResources(Me.chkLeft, "chkLeft")
        Me.chkLeft.Checked = My.MySettings.Default.chkLeftOnTpDuplicate
        Me.chkLeft.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "chkLeftOnTpDuplicate", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkLeft.ImageKey = String.Empty
        Me.chkLeft.Name = "chkLeft"
        Me.chkLeft.UseVisualStyleBackColor = True
        '
        'chkRight
        '
        resources.ApplyResources(Me.chkRight, "chkRight")
        Me.chkRight.Checked = My.MySettings.Default.chkRightOnTpDuplicate
        Me.chkRight.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "chkRightOnTpDuplicate", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkRight.ImageKey = String.Empty
        Me.chkRight.Name = "chkRight"
        Me.chkRight.UseVisualStyleBackColor = True
        '
        'taskPaneDuplicateObjects
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nudNumber)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudDistance)
        Me.Controls.Add(Me.chkBottom)
        Me.Controls.Add(Me.chkTop)
        Me.Controls.Add(Me.chkLeft)
        Me.Controls.Add(Me.chkRight)
        Me.Controls.Add(Me.Label1)
        Me.Name = "taskPaneDuplicateObjects"
        CType(Me.nudDistance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudDistance As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkBottom As System.Windows.Forms.CheckBox
    Friend WithEvents chkTop As System.Windows.Forms.CheckBox
    Friend WithEvents chkLeft As System.Windows.Forms.CheckBox
    Friend WithEvents chkRight As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class taskPaneArrows
    Inherits System.Windows.Forms.UserControl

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblNumber = New System.Windows.Forms.Label
        Me.nudNumber = New System.Windows.Forms.NumericUpDown
        Me.lblDistance = New System.Windows.Forms.Label
        Me.nudDistance = New System.Windows.Forms.NumericUpDown
        Me.lblFontSize = New System.Windows.Forms.Label
        Me.nudFontSize = New System.Windows.Forms.NumericUpDown
        Me.lblForm = New System.Windows.Forms.Label
        Me.nudForm = New System.Windows.Forms.NumericUpDown
        Me.picForm = New System.Windows.Forms.PictureBox
        Me.lblAngle = New System.Windows.Forms.Label
        Me.nudAngle = New System.Windows.Forms.NumericUpDown
        Me.btnInsert = New System.Windows.Forms.Button
        Me.lblWarning = New System.Windows.Forms.Label
        CType(Me.nudNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDistance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labels
        '
        Me.lblNumber.Location = New System.Drawing.Point(8, 10)
        Me.lblNumber.Size = New System.Drawing.Size(110, 20)
        Me.lblNumber.Text = "Number of arrows"
        Me.lblDistance.Location = New System.Drawing.Point(8, 38)
        Me.lblDistance.Size = New System.Drawing.Size(110, 20)
        Me.lblDistance.Text = "Gap (mm)"
        Me.lblFontSize.Location = New System.Drawing.Point(8, 66)
        Me.lblFontSize.Size = New System.Drawing.Size(110, 20)
        Me.lblFontSize.Text = "Font size"
        Me.lblForm.Location = New System.Drawing.Point(8, 94)
        Me.lblForm.Size = New System.Drawing.Size(110, 20)
        Me.lblForm.Text = "Arrow form"
        Me.lblAngle.Location = New System.Drawing.Point(8, 150)
        Me.lblAngle.Size = New System.Drawing.Size(110, 20)
        Me.lblAngle.Text = "Tip angle"
        '
        'nudNumber
        '
        Me.nudNumber.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "nudNumberOnInsertArrows", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nudNumber.Location = New System.Drawing.Point(124, 8)
        Me.nudNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNumber.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudNumber.Name = "nudNumber"
        Me.nudNumber.Size = New System.Drawing.Size(60, 20)
        '
        'nudDistance
        '
        Me.nudDistance.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "nudDistanceOnInsertArrows", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nudDistance.Location = New System.Drawing.Point(124, 36)
        Me.nudDistance.Name = "nudDistance"
        Me.nudDistance.Size = New System.Drawing.Size(60, 20)
        '
        'nudFontSize
        '
        Me.nudFontSize.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "nudFontSizeOnInsertArrows", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nudFontSize.Location = New System.Drawing.Point(124, 64)
        Me.nudFontSize.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudFontSize.Name = "nudFontSize"
        Me.nudFontSize.Size = New System.Drawing.Size(60, 20)
        '
        'nudForm
        '
        Me.nudForm.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "nudAngelOnInsertArrows", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nudForm.Location = New System.Drawing.Point(124, 92)
        Me.nudForm.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudForm.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudForm.Name = "nudForm"
        Me.nudForm.Size = New System.Drawing.Size(60, 20)
        '
        'picForm
        '
        Me.picForm.Location = New System.Drawing.Point(124, 118)
        Me.picForm.Name = "picForm"
        Me.picForm.Size = New System.Drawing.Size(60, 24)
        Me.picForm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'nudAngle
        '
        Me.nudAngle.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "insertArrowsangleValue", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nudAngle.Location = New System.Drawing.Point(124, 148)
        Me.nudAngle.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudAngle.Maximum = New Decimal(New Integer() {170, 0, 0, 0})
        Me.nudAngle.Name = "nudAngle"
        Me.nudAngle.Size = New System.Drawing.Size(60, 20)
        '
        'btnInsert
        '
        Me.btnInsert.Enabled = False
        Me.btnInsert.Location = New System.Drawing.Point(8, 180)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(176, 32)
        Me.btnInsert.Text = "Insert"
        Me.btnInsert.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'lblWarning
        '
        Me.lblWarning.ForeColor = System.Drawing.Color.Red
        Me.lblWarning.Location = New System.Drawing.Point(8, 220)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(176, 40)
        '
        'taskPaneArrows
        '
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.nudNumber)
        Me.Controls.Add(Me.lblDistance)
        Me.Controls.Add(Me.nudDistance)
        Me.Controls.Add(Me.lblFontSize)
        Me.Controls.Add(Me.nudFontSize)
        Me.Controls.Add(Me.lblForm)
        Me.Controls.Add(Me.nudForm)
        Me.Controls.Add(Me.picForm)
        Me.Controls.Add(Me.lblAngle)
        Me.Controls.Add(Me.nudAngle)
        Me.Controls.Add(Me.btnInsert)
        Me.Controls.Add(Me.lblWarning)
        Me.Name = "taskPaneArrows"
        Me.Size = New System.Drawing.Size(192, 270)
        CType(Me.nudNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDistance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAngle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents nudNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDistance As System.Windows.Forms.Label
    Friend WithEvents nudDistance As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFontSize As System.Windows.Forms.Label
    Friend WithEvents nudFontSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblForm As System.Windows.Forms.Label
    Friend WithEvents nudForm As System.Windows.Forms.NumericUpDown
    Friend WithEvents picForm As System.Windows.Forms.PictureBox
    Friend WithEvents lblAngle As System.Windows.Forms.Label
    Friend WithEvents nudAngle As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents lblWarning As System.Windows.Forms.Label
End Class

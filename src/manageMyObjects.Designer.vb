<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class manageMyObjects
    Inherits System.Windows.Forms.Form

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
        Me.lstCategories = New System.Windows.Forms.ListBox
        Me.lstObjects = New System.Windows.Forms.ListBox
        Me.picThumbNail = New System.Windows.Forms.PictureBox
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.btnRename = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstCategories
        '
        Me.lstCategories.Location = New System.Drawing.Point(12, 12)
        Me.lstCategories.Name = "lstCategories"
        Me.lstCategories.Size = New System.Drawing.Size(150, 199)
        '
        'lstObjects
        '
        Me.lstObjects.Location = New System.Drawing.Point(172, 12)
        Me.lstObjects.Name = "lstObjects"
        Me.lstObjects.Size = New System.Drawing.Size(150, 199)
        '
        'picThumbNail
        '
        Me.picThumbNail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picThumbNail.Location = New System.Drawing.Point(332, 12)
        Me.picThumbNail.Name = "picThumbNail"
        Me.picThumbNail.Size = New System.Drawing.Size(144, 108)
        Me.picThumbNail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(332, 130)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(144, 20)
        '
        'btnRename
        '
        Me.btnRename.Enabled = False
        Me.btnRename.Location = New System.Drawing.Point(332, 158)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(70, 23)
        Me.btnRename.Text = "Rename"
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(406, 158)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(70, 23)
        Me.btnDelete.Text = "Delete"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(401, 220)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.Text = "Close"
        '
        'manageMyObjects
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(488, 255)
        Me.Controls.Add(Me.lstCategories)
        Me.Controls.Add(Me.lstObjects)
        Me.Controls.Add(Me.picThumbNail)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.btnRename)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "manageMyObjects"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My objects"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lstCategories As System.Windows.Forms.ListBox
    Friend WithEvents lstObjects As System.Windows.Forms.ListBox
    Friend WithEvents picThumbNail As System.Windows.Forms.PictureBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents btnRename As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class

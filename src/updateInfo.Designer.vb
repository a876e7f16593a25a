<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class updateInfo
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
        Me.lblNewVersion = New System.Windows.Forms.Label
        Me.lnkDownload = New System.Windows.Forms.LinkLabel
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblNewVersion
        '
        Me.lblNewVersion.Location = New System.Drawing.Point(12, 12)
        Me.lblNewVersion.Name = "lblNewVersion"
        Me.lblNewVersion.Size = New System.Drawing.Size(360, 20)
        Me.lblNewVersion.Text = "A new version is available. Download it here:"
        '
        'lnkDownload
        '
        Me.lnkDownload.Location = New System.Drawing.Point(12, 40)
        Me.lnkDownload.Name = "lnkDownload"
        Me.lnkDownload.Size = New System.Drawing.Size(360, 20)
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(297, 72)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.Text = "Close"
        '
        'updateInfo
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(384, 107)
        Me.Controls.Add(Me.lblNewVersion)
        Me.Controls.Add(Me.lnkDownload)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "updateInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblNewVersion As System.Windows.Forms.Label
    Friend WithEvents lnkDownload As System.Windows.Forms.LinkLabel
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class

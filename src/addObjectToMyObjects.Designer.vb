<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class addObjectToMyObjects
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(addObjectToMyObjects))
        Me.lblNewDescription = New System.Windows.Forms.Label()
        Me.lblLabel = New System.Windows.Forms.Label()
        Me.lblSubCategory = New System.Windows.Forms.Label()
        Me.txtToolTip = New System.Windows.Forms.TextBox()
        Me.txtCaption = New System.Windows.Forms.TextBox()
        Me.cboCategories = New System.Windows.Forms.ComboBox()
        Me.btnTakeUp = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblNewDescription
        '
        resources.ApplyResources(Me.lblNewDescription, "lblNewDescription")
        Me.lblNewDescription.Name = "lblNewDescription"
        '
        'lblLabel
        '
        resources.ApplyResources(Me.lblLabel, "lblLabel")
        Me.lblLabel.Name = "lblLabel"
        '
        'lblSubCategory
        '
        resources.ApplyResources(Me.lblSubCategory, "lblSubCategory")
        Me.lblSubCategory.Name = "lblSubCategory"
        '
        'txtToolTip
        '
        resources.ApplyResources(Me.txtToolTip, "txtToolTip")
        Me.txtToolTip.Name = "txtToolTip"
        '
        'txtCaption
        '
        resources.ApplyResources(Me.txtCaption, "txtCaption")
        Me.txtCaption.Name = "txtCaption"
        '
        'cboCategories
        '
        Me.cboCategories.FormattingEnabled = True
        resources.ApplyResources(Me.cboCategories, "cboCategories")
        Me.cboCategories.Name = "cboCategories"
        '
        'btnTakeUp
        '
        resources.ApplyResources(Me.btnTakeUp, "btnTakeUp")
        Me.btnTakeUp.Name = "btnTakeUp"
        Me.btnTakeUp.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Name = "Label2"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'addObjectToMyObjects
        '
        Me.AcceptButton = Me.btnTakeUp
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblNewDescription)
        Me.Controls.Add(Me.lblLabel)
        Me.Controls.Add(Me.lblSubCategory)
        Me.Controls.Add(Me.txtToolTip)
        Me.Controls.Add(Me.txtCaption)
        Me.Controls.Add(Me.cboCategories)
        Me.Controls.Add(Me.btnTakeUp)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "addObjectToMyObjects"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNewDescription As System.Windows.Forms.Label
    Friend WithEvents lblLabel As System.Windows.Forms.Label
    Friend WithEvents lblSubCategory As System.Windows.Forms.Label
    Friend WithEvents txtToolTip As System.Windows.Forms.TextBox
    Friend WithEvents txtCaption As System.Windows.Forms.TextBox
    Friend WithEvents cboCategories As System.Windows.Forms.ComboBox
    Friend WithEvents btnTakeUp As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class taskPaneCharts
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(taskPaneCharts))
        Me.treeCategories = New System.Windows.Forms.TreeView()
        Me.panelCharts = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'treeCategories
        '
        resources.ApplyResources(Me.treeCategories, "treeCategories")
        Me.treeCategories.ImageKey = String.Empty
        Me.treeCategories.Name = "treeCategories"
        Me.treeCategories.SelectedImageKey = String.Empty
        Me.ToolTip1.SetToolTip(Me.treeCategories, String.Empty)
        '
        'panelCharts
        '
        resources.ApplyResources(Me.panelCharts, "panelCharts")
        Me.panelCharts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelCharts.Name = "panelCharts"
        Me.ToolTip1.SetToolTip(Me.panelCharts, String.Empty)
        '
        'btnInsert
        '
        resources.ApplyResources(Me.btnInsert, "btnInsert")
        Me.btnInsert.ImageKey = String.Empty
        Me.btnInsert.Name = "btnInsert"
        Me.ToolTip1.SetToolTip(Me.btnInsert, String.Empty)
        Me.btnInsert.UseVisualStyleBackColor = True
        '
        'taskPaneCharts
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnInsert)
        Me.Controls.Add(Me.panelCharts)
        Me.Controls.Add(Me.treeCategories)
        Me.Name = "taskPaneCharts"
        Me.ToolTip1.SetToolTip(Me, String.Empty)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents treeCategories As System.Windows.Forms.TreeView
    Friend WithEvents panelCharts As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnInsert As System.Windows.Forms.Button

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class slideBrowser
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(slideBrowser))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pictureCategory = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.pageAlsaLin = New System.Windows.Forms.TabPage()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panelSlides = New System.Windows.Forms.Panel()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.btnInsertSlide = New System.Windows.Forms.Button()
        Me.pageMySlides = New System.Windows.Forms.TabPage()
        Me.panelActualSlide = New System.Windows.Forms.Panel()
        Me.txtCaption = New System.Windows.Forms.TextBox()
        Me.btnTakeUp = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblNewKeywords = New System.Windows.Forms.Label()
        Me.lblNewDescription = New System.Windows.Forms.Label()
        Me.lblLabel = New System.Windows.Forms.Label()
        Me.lblSubCategory = New System.Windows.Forms.Label()
        Me.txtKeywords1 = New System.Windows.Forms.TextBox()
        Me.txtNewDescrription = New System.Windows.Forms.TextBox()
        Me.cboSubCategories = New System.Windows.Forms.ComboBox()
        Me.panelManageSlides = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SlidesBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.SlidesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TempDS = New FenneRix.tempDS()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SlideTitleTextBox = New System.Windows.Forms.TextBox()
        Me.Keywords1TextBox = New System.Windows.Forms.TextBox()
        Me.picSlideCollection = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lstSubCategories = New System.Windows.Forms.ListBox()
        Me.Label7 = New System.Windows.Forms.Label()
        CType(Me.pictureCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.pageAlsaLin.SuspendLayout()
        Me.pageMySlides.SuspendLayout()
        Me.panelActualSlide.SuspendLayout()
        Me.panelManageSlides.SuspendLayout()
        CType(Me.SlidesBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SlidesBindingNavigator.SuspendLayout()
        CType(Me.SlidesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSlideCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pictureCategory
        '
        resources.ApplyResources(Me.pictureCategory, "pictureCategory")
        Me.pictureCategory.BackColor = System.Drawing.Color.White
        Me.pictureCategory.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pictureCategory.Name = "pictureCategory"
        Me.pictureCategory.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pictureCategory, resources.GetString("pictureCategory.ToolTip"))
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.pageAlsaLin)
        Me.TabControl1.Controls.Add(Me.pageMySlides)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'pageAlsaLin
        '
        resources.ApplyResources(Me.pageAlsaLin, "pageAlsaLin")
        Me.pageAlsaLin.BackColor = System.Drawing.SystemColors.Control
        Me.pageAlsaLin.Controls.Add(Me.btnCancel)
        Me.pageAlsaLin.Controls.Add(Me.btnSearch)
        Me.pageAlsaLin.Controls.Add(Me.txtSearch)
        Me.pageAlsaLin.Controls.Add(Me.Label1)
        Me.pageAlsaLin.Controls.Add(Me.panelSlides)
        Me.pageAlsaLin.Controls.Add(Me.lblDescription)
        Me.pageAlsaLin.Controls.Add(Me.TreeView1)
        Me.pageAlsaLin.Controls.Add(Me.btnInsertSlide)
        Me.pageAlsaLin.Controls.Add(Me.pictureCategory)
        Me.pageAlsaLin.Name = "pageAlsaLin"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        resources.ApplyResources(Me.btnSearch, "btnSearch")
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        resources.ApplyResources(Me.txtSearch, "txtSearch")
        Me.txtSearch.Name = "txtSearch"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'panelSlides
        '
        resources.ApplyResources(Me.panelSlides, "panelSlides")
        Me.panelSlides.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelSlides.Name = "panelSlides"
        '
        'lblDescription
        '
        resources.ApplyResources(Me.lblDescription, "lblDescription")
        Me.lblDescription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDescription.Name = "lblDescription"
        '
        'TreeView1
        '
        resources.ApplyResources(Me.TreeView1, "TreeView1")
        Me.TreeView1.HideSelection = False
        Me.TreeView1.LineColor = System.Drawing.Color.DarkBlue
        Me.TreeView1.Name = "TreeView1"
        '
        'btnInsertSlide
        '
        resources.ApplyResources(Me.btnInsertSlide, "btnInsertSlide")
        Me.btnInsertSlide.Name = "btnInsertSlide"
        Me.btnInsertSlide.UseVisualStyleBackColor = True
        '
        'pageMySlides
        '
        resources.ApplyResources(Me.pageMySlides, "pageMySlides")
        Me.pageMySlides.Controls.Add(Me.panelActualSlide)
        Me.pageMySlides.Controls.Add(Me.panelManageSlides)
        Me.pageMySlides.Name = "pageMySlides"
        Me.pageMySlides.UseVisualStyleBackColor = True
        '
        'panelActualSlide
        '
        resources.ApplyResources(Me.panelActualSlide, "panelActualSlide")
        Me.panelActualSlide.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelActualSlide.Controls.Add(Me.txtCaption)
        Me.panelActualSlide.Controls.Add(Me.btnTakeUp)
        Me.panelActualSlide.Controls.Add(Me.Label2)
        Me.panelActualSlide.Controls.Add(Me.lblNewKeywords)
        Me.panelActualSlide.Controls.Add(Me.lblNewDescription)
        Me.panelActualSlide.Controls.Add(Me.lblLabel)
        Me.panelActualSlide.Controls.Add(Me.lblSubCategory)
        Me.panelActualSlide.Controls.Add(Me.txtKeywords1)
        Me.panelActualSlide.Controls.Add(Me.txtNewDescrription)
        Me.panelActualSlide.Controls.Add(Me.cboSubCategories)
        Me.panelActualSlide.ForeColor = System.Drawing.SystemColors.ControlText
        Me.panelActualSlide.Name = "panelActualSlide"
        '
        'txtCaption
        '
        resources.ApplyResources(Me.txtCaption, "txtCaption")
        Me.txtCaption.Name = "txtCaption"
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
        'lblNewKeywords
        '
        resources.ApplyResources(Me.lblNewKeywords, "lblNewKeywords")
        Me.lblNewKeywords.Name = "lblNewKeywords"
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
        'txtKeywords1
        '
        resources.ApplyResources(Me.txtKeywords1, "txtKeywords1")
        Me.txtKeywords1.Name = "txtKeywords1"
        '
        'txtNewDescrription
        '
        resources.ApplyResources(Me.txtNewDescrription, "txtNewDescrription")
        Me.txtNewDescrription.Name = "txtNewDescrription"
        '
        'cboSubCategories
        '
        resources.ApplyResources(Me.cboSubCategories, "cboSubCategories")
        Me.cboSubCategories.FormattingEnabled = True
        Me.cboSubCategories.Name = "cboSubCategories"
        '
        'panelManageSlides
        '
        resources.ApplyResources(Me.panelManageSlides, "panelManageSlides")
        Me.panelManageSlides.BackColor = System.Drawing.Color.Transparent
        Me.panelManageSlides.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelManageSlides.Controls.Add(Me.Label6)
        Me.panelManageSlides.Controls.Add(Me.Label5)
        Me.panelManageSlides.Controls.Add(Me.Button1)
        Me.panelManageSlides.Controls.Add(Me.SlidesBindingNavigator)
        Me.panelManageSlides.Controls.Add(Me.Label3)
        Me.panelManageSlides.Controls.Add(Me.SlideTitleTextBox)
        Me.panelManageSlides.Controls.Add(Me.Keywords1TextBox)
        Me.panelManageSlides.Controls.Add(Me.picSlideCollection)
        Me.panelManageSlides.Controls.Add(Me.Label4)
        Me.panelManageSlides.Controls.Add(Me.lstSubCategories)
        Me.panelManageSlides.Controls.Add(Me.Label7)
        Me.panelManageSlides.Name = "panelManageSlides"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'SlidesBindingNavigator
        '
        resources.ApplyResources(Me.SlidesBindingNavigator, "SlidesBindingNavigator")
        Me.SlidesBindingNavigator.AddNewItem = Nothing
        Me.SlidesBindingNavigator.BackColor = System.Drawing.SystemColors.Control
        Me.SlidesBindingNavigator.BindingSource = Me.SlidesBindingSource
        Me.SlidesBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.SlidesBindingNavigator.DeleteItem = Nothing
        Me.SlidesBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSaveItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorDeleteItem})
        Me.SlidesBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.SlidesBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.SlidesBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.SlidesBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.SlidesBindingNavigator.Name = "SlidesBindingNavigator"
        Me.SlidesBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        '
        'SlidesBindingSource
        '
        Me.SlidesBindingSource.DataMember = "slides"
        Me.SlidesBindingSource.DataSource = Me.TempDS
        '
        'TempDS
        '
        Me.TempDS.DataSetName = "tempDS"
        Me.TempDS.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BindingNavigatorCountItem
        '
        resources.ApplyResources(Me.BindingNavigatorCountItem, "BindingNavigatorCountItem")
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        '
        'BindingNavigatorMoveFirstItem
        '
        resources.ApplyResources(Me.BindingNavigatorMoveFirstItem, "BindingNavigatorMoveFirstItem")
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        '
        'BindingNavigatorMovePreviousItem
        '
        resources.ApplyResources(Me.BindingNavigatorMovePreviousItem, "BindingNavigatorMovePreviousItem")
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        '
        'BindingNavigatorSeparator1
        '
        resources.ApplyResources(Me.BindingNavigatorSeparator1, "BindingNavigatorSeparator1")
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        '
        'BindingNavigatorPositionItem
        '
        resources.ApplyResources(Me.BindingNavigatorPositionItem, "BindingNavigatorPositionItem")
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        '
        'BindingNavigatorSeparator2
        '
        resources.ApplyResources(Me.BindingNavigatorSeparator2, "BindingNavigatorSeparator2")
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        '
        'BindingNavigatorMoveNextItem
        '
        resources.ApplyResources(Me.BindingNavigatorMoveNextItem, "BindingNavigatorMoveNextItem")
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        '
        'BindingNavigatorMoveLastItem
        '
        resources.ApplyResources(Me.BindingNavigatorMoveLastItem, "BindingNavigatorMoveLastItem")
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        '
        'BindingNavigatorSaveItem
        '
        resources.ApplyResources(Me.BindingNavigatorSaveItem, "BindingNavigatorSaveItem")
        Me.BindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorSaveItem.Name = "BindingNavigatorSaveItem"
        '
        'BindingNavigatorSeparator
        '
        resources.ApplyResources(Me.BindingNavigatorSeparator, "BindingNavigatorSeparator")
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        '
        'BindingNavigatorDeleteItem
        '
        resources.ApplyResources(Me.BindingNavigatorDeleteItem, "BindingNavigatorDeleteItem")
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Name = "Label3"
        '
        'SlideTitleTextBox
        '
        resources.ApplyResources(Me.SlideTitleTextBox, "SlideTitleTextBox")
        Me.SlideTitleTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SlidesBindingSource, "slideTitle", True))
        Me.SlideTitleTextBox.Name = "SlideTitleTextBox"
        '
        'Keywords1TextBox
        '
        resources.ApplyResources(Me.Keywords1TextBox, "Keywords1TextBox")
        Me.Keywords1TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SlidesBindingSource, "keywords1", True))
        Me.Keywords1TextBox.Name = "Keywords1TextBox"
        '
        'picSlideCollection
        '
        resources.ApplyResources(Me.picSlideCollection, "picSlideCollection")
        Me.picSlideCollection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSlideCollection.Name = "picSlideCollection"
        Me.picSlideCollection.TabStop = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'lstSubCategories
        '
        resources.ApplyResources(Me.lstSubCategories, "lstSubCategories")
        Me.lstSubCategories.FormattingEnabled = True
        Me.lstSubCategories.Name = "lstSubCategories"
        Me.lstSubCategories.Sorted = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'slideBrowser
        '
        Me.AcceptButton = Me.btnSearch
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "slideBrowser"
        Me.ShowInTaskbar = False
        CType(Me.pictureCategory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.pageAlsaLin.ResumeLayout(False)
        Me.pageAlsaLin.PerformLayout()
        Me.pageMySlides.ResumeLayout(False)
        Me.panelActualSlide.ResumeLayout(False)
        Me.panelActualSlide.PerformLayout()
        Me.panelManageSlides.ResumeLayout(False)
        Me.panelManageSlides.PerformLayout()
        CType(Me.SlidesBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SlidesBindingNavigator.ResumeLayout(False)
        Me.SlidesBindingNavigator.PerformLayout()
        CType(Me.SlidesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SlidesBindingSource.Sort = "subCategory,slideTitle"
        CType(Me.picSlideCollection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SlideTitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Keywords1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents picSlideCollection As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lstSubCategories As System.Windows.Forms.ListBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TempDS As FenneRix.tempDS
    Friend WithEvents panelManageSlides As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SlidesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents txtKeywords1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNewDescrription As System.Windows.Forms.TextBox
    Friend WithEvents cboSubCategories As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNewKeywords As System.Windows.Forms.Label
    Friend WithEvents lblNewDescription As System.Windows.Forms.Label
    Friend WithEvents lblLabel As System.Windows.Forms.Label
    Friend WithEvents lblSubCategory As System.Windows.Forms.Label
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents pageMySlides As System.Windows.Forms.TabPage
    Friend WithEvents btnInsertSlide As System.Windows.Forms.Button
    Friend WithEvents panelActualSlide As System.Windows.Forms.Panel
    Friend WithEvents btnTakeUp As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents pageAlsaLin As System.Windows.Forms.TabPage
    Friend WithEvents pictureCategory As System.Windows.Forms.PictureBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panelSlides As System.Windows.Forms.Panel
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtCaption As System.Windows.Forms.TextBox
    Friend WithEvents SlidesBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class

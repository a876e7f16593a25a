Partial Class agendaSlides
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(agendaSlides))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabAgenda = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDuration = New System.Windows.Forms.TextBox()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.nudDuration = New System.Windows.Forms.NumericUpDown()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.txtResponsible = New System.Windows.Forms.TextBox()
        Me.btnDownAgenda = New System.Windows.Forms.Button()
        Me.btnUpAgenda = New System.Windows.Forms.Button()
        Me.txtTheme = New System.Windows.Forms.TextBox()
        Me.btnNewNodeAgenda = New System.Windows.Forms.Button()
        Me.btnDeleteNodeAgenda = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtEnd = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnNewAgenda = New System.Windows.Forms.Button()
        Me.btnLoadAgenda = New System.Windows.Forms.Button()
        Me.btnSaveAgenda = New System.Windows.Forms.Button()
        Me.lblEnd = New System.Windows.Forms.Label()
        Me.txtStart = New System.Windows.Forms.TextBox()
        Me.nudStart = New System.Windows.Forms.NumericUpDown()
        Me.txtTitleAgenda = New System.Windows.Forms.TextBox()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chkTopicsAgenda = New System.Windows.Forms.CheckBox()
        Me.btnUpdateAgenda = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnCreateAgenda = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rdoDuration = New System.Windows.Forms.RadioButton()
        Me.rdo12h = New System.Windows.Forms.RadioButton()
        Me.rdo24h = New System.Windows.Forms.RadioButton()
        Me.chkLocation = New System.Windows.Forms.CheckBox()
        Me.chkTime = New System.Windows.Forms.CheckBox()
        Me.chkResponsible = New System.Windows.Forms.CheckBox()
        Me.TreeView2 = New System.Windows.Forms.TreeView()
        Me.tabOutline = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnNewNode = New System.Windows.Forms.Button()
        Me.txtChapter = New System.Windows.Forms.TextBox()
        Me.btnDeleteNode = New System.Windows.Forms.Button()
        Me.btnRight = New System.Windows.Forms.Button()
        Me.btnLeft = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnSaveOutline = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkPagesNumber = New System.Windows.Forms.CheckBox()
        Me.chkNumbering = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkTopics = New System.Windows.Forms.CheckBox()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnCreateOutline = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.tabAgenda.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nudDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.nudStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tabOutline.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'tabAgenda
        '
        Me.tabAgenda.BackColor = System.Drawing.SystemColors.Control
        Me.tabAgenda.Controls.Add(Me.GroupBox4)
        Me.tabAgenda.Controls.Add(Me.GroupBox7)
        Me.tabAgenda.Controls.Add(Me.GroupBox6)
        Me.tabAgenda.Controls.Add(Me.GroupBox5)
        Me.tabAgenda.Controls.Add(Me.TreeView2)
        resources.ApplyResources(Me.tabAgenda, "tabAgenda")
        Me.tabAgenda.Name = "tabAgenda"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.txtDuration)
        Me.GroupBox4.Controls.Add(Me.lblDuration)
        Me.GroupBox4.Controls.Add(Me.nudDuration)
        Me.GroupBox4.Controls.Add(Me.txtLocation)
        Me.GroupBox4.Controls.Add(Me.txtResponsible)
        Me.GroupBox4.Controls.Add(Me.btnDownAgenda)
        Me.GroupBox4.Controls.Add(Me.btnUpAgenda)
        Me.GroupBox4.Controls.Add(Me.txtTheme)
        Me.GroupBox4.Controls.Add(Me.btnNewNodeAgenda)
        Me.GroupBox4.Controls.Add(Me.btnDeleteNodeAgenda)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtDuration
        '
        resources.ApplyResources(Me.txtDuration, "txtDuration")
        Me.txtDuration.Name = "txtDuration"
        '
        'lblDuration
        '
        resources.ApplyResources(Me.lblDuration, "lblDuration")
        Me.lblDuration.Name = "lblDuration"
        '
        'nudDuration
        '
        Me.nudDuration.Increment = New Decimal(New Integer() {15, 0, 0, 0})
        resources.ApplyResources(Me.nudDuration, "nudDuration")
        Me.nudDuration.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.nudDuration.Name = "nudDuration"
        '
        'txtLocation
        '
        resources.ApplyResources(Me.txtLocation, "txtLocation")
        Me.txtLocation.Name = "txtLocation"
        '
        'txtResponsible
        '
        resources.ApplyResources(Me.txtResponsible, "txtResponsible")
        Me.txtResponsible.Name = "txtResponsible"
        '
        'btnDownAgenda
        '
        resources.ApplyResources(Me.btnDownAgenda, "btnDownAgenda")
        Me.btnDownAgenda.Name = "btnDownAgenda"
        Me.btnDownAgenda.UseVisualStyleBackColor = True
        '
        'btnUpAgenda
        '
        resources.ApplyResources(Me.btnUpAgenda, "btnUpAgenda")
        Me.btnUpAgenda.Name = "btnUpAgenda"
        Me.btnUpAgenda.UseVisualStyleBackColor = True
        '
        'txtTheme
        '
        resources.ApplyResources(Me.txtTheme, "txtTheme")
        Me.txtTheme.Name = "txtTheme"
        '
        'btnNewNodeAgenda
        '
        resources.ApplyResources(Me.btnNewNodeAgenda, "btnNewNodeAgenda")
        Me.btnNewNodeAgenda.Name = "btnNewNodeAgenda"
        Me.btnNewNodeAgenda.UseVisualStyleBackColor = True
        '
        'btnDeleteNodeAgenda
        '
        resources.ApplyResources(Me.btnDeleteNodeAgenda, "btnDeleteNodeAgenda")
        Me.btnDeleteNodeAgenda.Name = "btnDeleteNodeAgenda"
        Me.btnDeleteNodeAgenda.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtEnd)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.btnNewAgenda)
        Me.GroupBox7.Controls.Add(Me.btnLoadAgenda)
        Me.GroupBox7.Controls.Add(Me.btnSaveAgenda)
        Me.GroupBox7.Controls.Add(Me.lblEnd)
        Me.GroupBox7.Controls.Add(Me.txtStart)
        Me.GroupBox7.Controls.Add(Me.nudStart)
        Me.GroupBox7.Controls.Add(Me.txtTitleAgenda)
        Me.GroupBox7.Controls.Add(Me.lblStart)
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'txtEnd
        '
        resources.ApplyResources(Me.txtEnd, "txtEnd")
        Me.txtEnd.Name = "txtEnd"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'btnNewAgenda
        '
        resources.ApplyResources(Me.btnNewAgenda, "btnNewAgenda")
        Me.btnNewAgenda.Name = "btnNewAgenda"
        Me.btnNewAgenda.UseVisualStyleBackColor = True
        '
        'btnLoadAgenda
        '
        resources.ApplyResources(Me.btnLoadAgenda, "btnLoadAgenda")
        Me.btnLoadAgenda.Name = "btnLoadAgenda"
        Me.btnLoadAgenda.UseVisualStyleBackColor = True
        '
        'btnSaveAgenda
        '
        resources.ApplyResources(Me.btnSaveAgenda, "btnSaveAgenda")
        Me.btnSaveAgenda.Name = "btnSaveAgenda"
        Me.btnSaveAgenda.UseVisualStyleBackColor = True
        '
        'lblEnd
        '
        resources.ApplyResources(Me.lblEnd, "lblEnd")
        Me.lblEnd.Name = "lblEnd"
        '
        'txtStart
        '
        resources.ApplyResources(Me.txtStart, "txtStart")
        Me.txtStart.Name = "txtStart"
        '
        'nudStart
        '
        Me.nudStart.Increment = New Decimal(New Integer() {15, 0, 0, 0})
        resources.ApplyResources(Me.nudStart, "nudStart")
        Me.nudStart.Maximum = New Decimal(New Integer() {1439, 0, 0, 0})
        Me.nudStart.Name = "nudStart"
        '
        'txtTitleAgenda
        '
        resources.ApplyResources(Me.txtTitleAgenda, "txtTitleAgenda")
        Me.txtTitleAgenda.Name = "txtTitleAgenda"
        '
        'lblStart
        '
        resources.ApplyResources(Me.lblStart, "lblStart")
        Me.lblStart.Name = "lblStart"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkTopicsAgenda)
        Me.GroupBox6.Controls.Add(Me.btnUpdateAgenda)
        Me.GroupBox6.Controls.Add(Me.btnCancel)
        Me.GroupBox6.Controls.Add(Me.btnCreateAgenda)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'chkTopicsAgenda
        '
        resources.ApplyResources(Me.chkTopicsAgenda, "chkTopicsAgenda")
        Me.chkTopicsAgenda.Checked = True
        Me.chkTopicsAgenda.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTopicsAgenda.Name = "chkTopicsAgenda"
        Me.chkTopicsAgenda.UseVisualStyleBackColor = True
        '
        'btnUpdateAgenda
        '
        resources.ApplyResources(Me.btnUpdateAgenda, "btnUpdateAgenda")
        Me.btnUpdateAgenda.Name = "btnUpdateAgenda"
        Me.btnUpdateAgenda.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnCreateAgenda
        '
        resources.ApplyResources(Me.btnCreateAgenda, "btnCreateAgenda")
        Me.btnCreateAgenda.Name = "btnCreateAgenda"
        Me.btnCreateAgenda.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rdoDuration)
        Me.GroupBox5.Controls.Add(Me.rdo12h)
        Me.GroupBox5.Controls.Add(Me.rdo24h)
        Me.GroupBox5.Controls.Add(Me.chkLocation)
        Me.GroupBox5.Controls.Add(Me.chkTime)
        Me.GroupBox5.Controls.Add(Me.chkResponsible)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'rdoDuration
        '
        resources.ApplyResources(Me.rdoDuration, "rdoDuration")
        Me.rdoDuration.Name = "rdoDuration"
        Me.rdoDuration.UseVisualStyleBackColor = True
        '
        'rdo12h
        '
        resources.ApplyResources(Me.rdo12h, "rdo12h")
        Me.rdo12h.Name = "rdo12h"
        Me.rdo12h.UseVisualStyleBackColor = True
        '
        'rdo24h
        '
        resources.ApplyResources(Me.rdo24h, "rdo24h")
        Me.rdo24h.Checked = True
        Me.rdo24h.Name = "rdo24h"
        Me.rdo24h.TabStop = True
        Me.rdo24h.UseVisualStyleBackColor = True
        '
        'chkLocation
        '
        resources.ApplyResources(Me.chkLocation, "chkLocation")
        Me.chkLocation.Checked = True
        Me.chkLocation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLocation.Name = "chkLocation"
        Me.chkLocation.UseVisualStyleBackColor = True
        '
        'chkTime
        '
        resources.ApplyResources(Me.chkTime, "chkTime")
        Me.chkTime.Checked = True
        Me.chkTime.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTime.Name = "chkTime"
        Me.chkTime.UseVisualStyleBackColor = True
        '
        'chkResponsible
        '
        resources.ApplyResources(Me.chkResponsible, "chkResponsible")
        Me.chkResponsible.Checked = True
        Me.chkResponsible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResponsible.Name = "chkResponsible"
        Me.chkResponsible.UseVisualStyleBackColor = True
        '
        'TreeView2
        '
        resources.ApplyResources(Me.TreeView2, "TreeView2")
        Me.TreeView2.FullRowSelect = True
        Me.TreeView2.ItemHeight = 16
        Me.TreeView2.Name = "TreeView2"
        '
        'tabOutline
        '
        Me.tabOutline.BackColor = System.Drawing.SystemColors.Control
        Me.tabOutline.Controls.Add(Me.GroupBox8)
        Me.tabOutline.Controls.Add(Me.TreeView1)
        Me.tabOutline.Controls.Add(Me.GroupBox3)
        Me.tabOutline.Controls.Add(Me.GroupBox2)
        Me.tabOutline.Controls.Add(Me.GroupBox1)
        Me.tabOutline.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.tabOutline, "tabOutline")
        Me.tabOutline.Name = "tabOutline"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label8)
        Me.GroupBox8.Controls.Add(Me.btnNewNode)
        Me.GroupBox8.Controls.Add(Me.txtChapter)
        Me.GroupBox8.Controls.Add(Me.btnDeleteNode)
        Me.GroupBox8.Controls.Add(Me.btnRight)
        Me.GroupBox8.Controls.Add(Me.btnLeft)
        Me.GroupBox8.Controls.Add(Me.btnUp)
        Me.GroupBox8.Controls.Add(Me.btnDown)
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'btnNewNode
        '
        resources.ApplyResources(Me.btnNewNode, "btnNewNode")
        Me.btnNewNode.Name = "btnNewNode"
        Me.btnNewNode.UseVisualStyleBackColor = True
        '
        'txtChapter
        '
        resources.ApplyResources(Me.txtChapter, "txtChapter")
        Me.txtChapter.Name = "txtChapter"
        '
        'btnDeleteNode
        '
        resources.ApplyResources(Me.btnDeleteNode, "btnDeleteNode")
        Me.btnDeleteNode.Name = "btnDeleteNode"
        Me.btnDeleteNode.UseVisualStyleBackColor = True
        '
        'btnRight
        '
        resources.ApplyResources(Me.btnRight, "btnRight")
        Me.btnRight.Name = "btnRight"
        Me.btnRight.UseVisualStyleBackColor = True
        '
        'btnLeft
        '
        resources.ApplyResources(Me.btnLeft, "btnLeft")
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.UseVisualStyleBackColor = True
        '
        'btnUp
        '
        resources.ApplyResources(Me.btnUp, "btnUp")
        Me.btnUp.Name = "btnUp"
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        resources.ApplyResources(Me.btnDown, "btnDown")
        Me.btnDown.Name = "btnDown"
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'TreeView1
        '
        resources.ApplyResources(Me.TreeView1, "TreeView1")
        Me.TreeView1.FullRowSelect = True
        Me.TreeView1.ItemHeight = 16
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {CType(resources.GetObject("TreeView1.Nodes"), System.Windows.Forms.TreeNode), CType(resources.GetObject("TreeView1.Nodes1"), System.Windows.Forms.TreeNode)})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.btnSaveOutline)
        Me.GroupBox3.Controls.Add(Me.btnNew)
        Me.GroupBox3.Controls.Add(Me.btnLoad)
        Me.GroupBox3.Controls.Add(Me.txtTitle)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'btnSaveOutline
        '
        resources.ApplyResources(Me.btnSaveOutline, "btnSaveOutline")
        Me.btnSaveOutline.Name = "btnSaveOutline"
        Me.btnSaveOutline.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        resources.ApplyResources(Me.btnNew, "btnNew")
        Me.btnNew.Name = "btnNew"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        resources.ApplyResources(Me.btnLoad, "btnLoad")
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'txtTitle
        '
        resources.ApplyResources(Me.txtTitle, "txtTitle")
        Me.txtTitle.Name = "txtTitle"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkPagesNumber)
        Me.GroupBox2.Controls.Add(Me.chkNumbering)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'chkPagesNumber
        '
        resources.ApplyResources(Me.chkPagesNumber, "chkPagesNumber")
        Me.chkPagesNumber.Name = "chkPagesNumber"
        Me.chkPagesNumber.UseVisualStyleBackColor = True
        '
        'chkNumbering
        '
        resources.ApplyResources(Me.chkNumbering, "chkNumbering")
        Me.chkNumbering.Name = "chkNumbering"
        Me.chkNumbering.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkTopics)
        Me.GroupBox1.Controls.Add(Me.btnUpdate)
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Controls.Add(Me.btnCreateOutline)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'chkTopics
        '
        resources.ApplyResources(Me.chkTopics, "chkTopics")
        Me.chkTopics.Checked = True
        Me.chkTopics.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTopics.Name = "chkTopics"
        Me.chkTopics.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        resources.ApplyResources(Me.btnUpdate, "btnUpdate")
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.Name = "btnClose"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnCreateOutline
        '
        resources.ApplyResources(Me.btnCreateOutline, "btnCreateOutline")
        Me.btnCreateOutline.Name = "btnCreateOutline"
        Me.btnCreateOutline.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabOutline)
        Me.TabControl1.Controls.Add(Me.tabAgenda)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'agendaSlides
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "agendaSlides"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.tabAgenda.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.nudDuration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.nudStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tabOutline.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tabAgenda As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDuration As System.Windows.Forms.TextBox
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents nudDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtResponsible As System.Windows.Forms.TextBox
    Friend WithEvents btnDownAgenda As System.Windows.Forms.Button
End Class

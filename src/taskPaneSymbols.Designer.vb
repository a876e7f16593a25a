<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class taskPaneSymbols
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(taskPaneSymbols))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.panelGreek = New System.Windows.Forms.Panel()
        Me.ButtonG1 = New System.Windows.Forms.Button()
        Me.ButtonG22 = New System.Windows.Forms.Button()
        Me.ButtonG15 = New System.Windows.Forms.Button()
        Me.ButtonG8 = New System.Windows.Forms.Button()
        Me.ButtonG26 = New System.Windows.Forms.Button()
        Me.ButtonG19 = New System.Windows.Forms.Button()
        Me.ButtonG12 = New System.Windows.Forms.Button()
        Me.ButtonG5 = New System.Windows.Forms.Button()
        Me.ButtonG28 = New System.Windows.Forms.Button()
        Me.ButtonG25 = New System.Windows.Forms.Button()
        Me.ButtonG21 = New System.Windows.Forms.Button()
        Me.ButtonG18 = New System.Windows.Forms.Button()
        Me.ButtonG14 = New System.Windows.Forms.Button()
        Me.ButtonG27 = New System.Windows.Forms.Button()
        Me.ButtonG11 = New System.Windows.Forms.Button()
        Me.ButtonG20 = New System.Windows.Forms.Button()
        Me.ButtonG7 = New System.Windows.Forms.Button()
        Me.ButtonG24 = New System.Windows.Forms.Button()
        Me.ButtonG13 = New System.Windows.Forms.Button()
        Me.ButtonG17 = New System.Windows.Forms.Button()
        Me.ButtonG4 = New System.Windows.Forms.Button()
        Me.ButtonG23 = New System.Windows.Forms.Button()
        Me.ButtonG10 = New System.Windows.Forms.Button()
        Me.ButtonG16 = New System.Windows.Forms.Button()
        Me.ButtonG6 = New System.Windows.Forms.Button()
        Me.ButtonG9 = New System.Windows.Forms.Button()
        Me.ButtonG3 = New System.Windows.Forms.Button()
        Me.ButtonG2 = New System.Windows.Forms.Button()
        Me.panelMath = New System.Windows.Forms.Panel()
        Me.ButtonM1 = New System.Windows.Forms.Button()
        Me.ButtonM30 = New System.Windows.Forms.Button()
        Me.ButtonM23 = New System.Windows.Forms.Button()
        Me.ButtonM16 = New System.Windows.Forms.Button()
        Me.ButtonM29 = New System.Windows.Forms.Button()
        Me.ButtonM9 = New System.Windows.Forms.Button()
        Me.ButtonM22 = New System.Windows.Forms.Button()
        Me.ButtonM15 = New System.Windows.Forms.Button()
        Me.ButtonM8 = New System.Windows.Forms.Button()
        Me.ButtonM26 = New System.Windows.Forms.Button()
        Me.ButtonM19 = New System.Windows.Forms.Button()
        Me.ButtonM12 = New System.Windows.Forms.Button()
        Me.ButtonM5 = New System.Windows.Forms.Button()
        Me.ButtonM28 = New System.Windows.Forms.Button()
        Me.ButtonM25 = New System.Windows.Forms.Button()
        Me.ButtonM21 = New System.Windows.Forms.Button()
        Me.ButtonM18 = New System.Windows.Forms.Button()
        Me.ButtonM14 = New System.Windows.Forms.Button()
        Me.ButtonM27 = New System.Windows.Forms.Button()
        Me.ButtonM11 = New System.Windows.Forms.Button()
        Me.ButtonM20 = New System.Windows.Forms.Button()
        Me.ButtonM7 = New System.Windows.Forms.Button()
        Me.ButtonM24 = New System.Windows.Forms.Button()
        Me.ButtonM13 = New System.Windows.Forms.Button()
        Me.ButtonM17 = New System.Windows.Forms.Button()
        Me.ButtonM4 = New System.Windows.Forms.Button()
        Me.ButtonM10 = New System.Windows.Forms.Button()
        Me.ButtonM6 = New System.Windows.Forms.Button()
        Me.ButtonM3 = New System.Windows.Forms.Button()
        Me.ButtonM2 = New System.Windows.Forms.Button()
        Me.panelArrows = New System.Windows.Forms.Panel()
        Me.ButtonA22 = New System.Windows.Forms.Button()
        Me.ButtonA26 = New System.Windows.Forms.Button()
        Me.ButtonA28 = New System.Windows.Forms.Button()
        Me.ButtonA25 = New System.Windows.Forms.Button()
        Me.ButtonA27 = New System.Windows.Forms.Button()
        Me.ButtonA24 = New System.Windows.Forms.Button()
        Me.ButtonA23 = New System.Windows.Forms.Button()
        Me.ButtonA15 = New System.Windows.Forms.Button()
        Me.ButtonA19 = New System.Windows.Forms.Button()
        Me.ButtonA21 = New System.Windows.Forms.Button()
        Me.ButtonA18 = New System.Windows.Forms.Button()
        Me.ButtonA20 = New System.Windows.Forms.Button()
        Me.ButtonA17 = New System.Windows.Forms.Button()
        Me.ButtonA16 = New System.Windows.Forms.Button()
        Me.ButtonA8 = New System.Windows.Forms.Button()
        Me.ButtonA12 = New System.Windows.Forms.Button()
        Me.ButtonA14 = New System.Windows.Forms.Button()
        Me.ButtonA11 = New System.Windows.Forms.Button()
        Me.ButtonA13 = New System.Windows.Forms.Button()
        Me.ButtonA10 = New System.Windows.Forms.Button()
        Me.ButtonA9 = New System.Windows.Forms.Button()
        Me.ButtonA1 = New System.Windows.Forms.Button()
        Me.ButtonA5 = New System.Windows.Forms.Button()
        Me.ButtonA7 = New System.Windows.Forms.Button()
        Me.ButtonA4 = New System.Windows.Forms.Button()
        Me.ButtonA6 = New System.Windows.Forms.Button()
        Me.ButtonA3 = New System.Windows.Forms.Button()
        Me.ButtonA2 = New System.Windows.Forms.Button()
        Me.ButtonS2 = New System.Windows.Forms.Button()
        Me.ButtonS3 = New System.Windows.Forms.Button()
        Me.ButtonS16 = New System.Windows.Forms.Button()
        Me.ButtonS6 = New System.Windows.Forms.Button()
        Me.ButtonS17 = New System.Windows.Forms.Button()
        Me.ButtonS4 = New System.Windows.Forms.Button()
        Me.ButtonS20 = New System.Windows.Forms.Button()
        Me.ButtonS7 = New System.Windows.Forms.Button()
        Me.ButtonS18 = New System.Windows.Forms.Button()
        Me.ButtonS5 = New System.Windows.Forms.Button()
        Me.ButtonS21 = New System.Windows.Forms.Button()
        Me.ButtonS1 = New System.Windows.Forms.Button()
        Me.ButtonS19 = New System.Windows.Forms.Button()
        Me.ButtonS9 = New System.Windows.Forms.Button()
        Me.ButtonS15 = New System.Windows.Forms.Button()
        Me.ButtonS10 = New System.Windows.Forms.Button()
        Me.ButtonS23 = New System.Windows.Forms.Button()
        Me.ButtonS11 = New System.Windows.Forms.Button()
        Me.ButtonS24 = New System.Windows.Forms.Button()
        Me.ButtonS12 = New System.Windows.Forms.Button()
        Me.ButtonS25 = New System.Windows.Forms.Button()
        Me.ButtonS13 = New System.Windows.Forms.Button()
        Me.ButtonS26 = New System.Windows.Forms.Button()
        Me.ButtonS14 = New System.Windows.Forms.Button()
        Me.ButtonS27 = New System.Windows.Forms.Button()
        Me.ButtonS28 = New System.Windows.Forms.Button()
        Me.ButtonS8 = New System.Windows.Forms.Button()
        Me.ButtonS22 = New System.Windows.Forms.Button()
        Me.panelMisc = New System.Windows.Forms.Panel()
        Me.panelGreek.SuspendLayout()
        Me.panelMath.SuspendLayout()
        Me.panelArrows.SuspendLayout()
        Me.panelMisc.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ImageKey = ""
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ImageKey = ""
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ImageKey = ""
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ImageKey = ""
        Me.Label4.Name = "Label4"
        '
        'panelGreek
        '
        resources.ApplyResources(Me.panelGreek, "panelGreek")
        Me.panelGreek.Controls.Add(Me.ButtonG1)
        Me.panelGreek.Controls.Add(Me.ButtonG22)
        Me.panelGreek.Controls.Add(Me.ButtonG15)
        Me.panelGreek.Controls.Add(Me.ButtonG8)
        Me.panelGreek.Controls.Add(Me.ButtonG26)
        Me.panelGreek.Controls.Add(Me.ButtonG19)
        Me.panelGreek.Controls.Add(Me.ButtonG12)
        Me.panelGreek.Controls.Add(Me.ButtonG5)
        Me.panelGreek.Controls.Add(Me.ButtonG28)
        Me.panelGreek.Controls.Add(Me.ButtonG25)
        Me.panelGreek.Controls.Add(Me.ButtonG21)
        Me.panelGreek.Controls.Add(Me.ButtonG18)
        Me.panelGreek.Controls.Add(Me.ButtonG14)
        Me.panelGreek.Controls.Add(Me.ButtonG27)
        Me.panelGreek.Controls.Add(Me.ButtonG11)
        Me.panelGreek.Controls.Add(Me.ButtonG20)
        Me.panelGreek.Controls.Add(Me.ButtonG7)
        Me.panelGreek.Controls.Add(Me.ButtonG24)
        Me.panelGreek.Controls.Add(Me.ButtonG13)
        Me.panelGreek.Controls.Add(Me.ButtonG17)
        Me.panelGreek.Controls.Add(Me.ButtonG4)
        Me.panelGreek.Controls.Add(Me.ButtonG23)
        Me.panelGreek.Controls.Add(Me.ButtonG10)
        Me.panelGreek.Controls.Add(Me.ButtonG16)
        Me.panelGreek.Controls.Add(Me.ButtonG6)
        Me.panelGreek.Controls.Add(Me.ButtonG9)
        Me.panelGreek.Controls.Add(Me.ButtonG3)
        Me.panelGreek.Controls.Add(Me.ButtonG2)
        Me.panelGreek.Name = "panelGreek"
        '
        'ButtonG1
        '
        resources.ApplyResources(Me.ButtonG1, "ButtonG1")
        Me.ButtonG1.ImageKey = ""
        Me.ButtonG1.Name = "ButtonG1"
        Me.ButtonG1.UseVisualStyleBackColor = True
        '
        'ButtonG22
        '
        resources.ApplyResources(Me.ButtonG22, "ButtonG22")
        Me.ButtonG22.ImageKey = ""
        Me.ButtonG22.Name = "ButtonG22"
        Me.ButtonG22.UseVisualStyleBackColor = True
        '
        'ButtonG15
        '
        resources.ApplyResources(Me.ButtonG15, "ButtonG15")
        Me.ButtonG15.ImageKey = ""
        Me.ButtonG15.Name = "ButtonG15"
        Me.ButtonG15.UseVisualStyleBackColor = True
        '
        'ButtonG8
        '
        resources.ApplyResources(Me.ButtonG8, "ButtonG8")
        Me.ButtonG8.ImageKey = ""
        Me.ButtonG8.Name = "ButtonG8"
        Me.ButtonG8.UseVisualStyleBackColor = True
        '
        'ButtonG26
        '
        resources.ApplyResources(Me.ButtonG26, "ButtonG26")
        Me.ButtonG26.ImageKey = ""
        Me.ButtonG26.Name = "ButtonG26"
        Me.ButtonG26.UseVisualStyleBackColor = True
        '
        'ButtonG19
        '
        resources.ApplyResources(Me.ButtonG19, "ButtonG19")
        Me.ButtonG19.ImageKey = ""
        Me.ButtonG19.Name = "ButtonG19"
        Me.ButtonG19.UseVisualStyleBackColor = True
        '
        'ButtonG12
        '
        resources.ApplyResources(Me.ButtonG12, "ButtonG12")
        Me.ButtonG12.ImageKey = ""
        Me.ButtonG12.Name = "ButtonG12"
        Me.ButtonG12.UseVisualStyleBackColor = True
        '
        'ButtonG5
        '
        resources.ApplyResources(Me.ButtonG5, "ButtonG5")
        Me.ButtonG5.ImageKey = ""
        Me.ButtonG5.Name = "ButtonG5"
        Me.ButtonG5.UseVisualStyleBackColor = True
        '
        'ButtonG28
        '
        resources.ApplyResources(Me.ButtonG28, "ButtonG28")
        Me.ButtonG28.ImageKey = ""
        Me.ButtonG28.Name = "ButtonG28"
        Me.ButtonG28.UseVisualStyleBackColor = True
        '
        'ButtonG25
        '
        resources.ApplyResources(Me.ButtonG25, "ButtonG25")
        Me.ButtonG25.ImageKey = ""
        Me.ButtonG25.Name = "ButtonG25"
        Me.ButtonG25.UseVisualStyleBackColor = True
        '
        'ButtonG21
        '
        resources.ApplyResources(Me.ButtonG21, "ButtonG21")
        Me.ButtonG21.ImageKey = ""
        Me.ButtonG21.Name = "ButtonG21"
        Me.ButtonG21.UseVisualStyleBackColor = True
        '
        'ButtonG18
        '
        resources.ApplyResources(Me.ButtonG18, "ButtonG18")
        Me.ButtonG18.ImageKey = ""
        Me.ButtonG18.Name = "ButtonG18"
        Me.ButtonG18.UseVisualStyleBackColor = True
        '
        'ButtonG14
        '
        resources.ApplyResources(Me.ButtonG14, "ButtonG14")
        Me.ButtonG14.ImageKey = ""
        Me.ButtonG14.Name = "ButtonG14"
        Me.ButtonG14.UseVisualStyleBackColor = True
        '
        'ButtonG27
        '
        resources.ApplyResources(Me.ButtonG27, "ButtonG27")
        Me.ButtonG27.ImageKey = ""
        Me.ButtonG27.Name = "ButtonG27"
        Me.ButtonG27.UseVisualStyleBackColor = True
        '
        'ButtonG11
        '
        resources.ApplyResources(Me.ButtonG11, "ButtonG11")
        Me.ButtonG11.ImageKey = ""
        Me.ButtonG11.Name = "ButtonG11"
        Me.ButtonG11.UseVisualStyleBackColor = True
        '
        'ButtonG20
        '
        resources.ApplyResources(Me.ButtonG20, "ButtonG20")
        Me.ButtonG20.ImageKey = ""
        Me.ButtonG20.Name = "ButtonG20"
        Me.ButtonG20.UseVisualStyleBackColor = True
        '
        'ButtonG7
        '
        resources.ApplyResources(Me.ButtonG7, "ButtonG7")
        Me.ButtonG7.ImageKey = ""
        Me.ButtonG7.Name = "ButtonG7"
        Me.ButtonG7.UseVisualStyleBackColor = True
        '
        'ButtonG24
        '
        resources.ApplyResources(Me.ButtonG24, "ButtonG24")
        Me.ButtonG24.ImageKey = ""
        Me.ButtonG24.Name = "ButtonG24"
        Me.ButtonG24.UseVisualStyleBackColor = True
        '
        'ButtonG13
        '
        resources.ApplyResources(Me.ButtonG13, "ButtonG13")
        Me.ButtonG13.ImageKey = ""
        Me.ButtonG13.Name = "ButtonG13"
        Me.ButtonG13.UseVisualStyleBackColor = True
        '
        'ButtonG17
        '
        resources.ApplyResources(Me.ButtonG17, "ButtonG17")
        Me.ButtonG17.ImageKey = ""
        Me.ButtonG17.Name = "ButtonG17"
        Me.ButtonG17.UseVisualStyleBackColor = True
        '
        'ButtonG4
        '
        resources.ApplyResources(Me.ButtonG4, "ButtonG4")
        Me.ButtonG4.ImageKey = ""
        Me.ButtonG4.Name = "ButtonG4"
        Me.ButtonG4.UseVisualStyleBackColor = True
        '
        'ButtonG23
        '
        resources.ApplyResources(Me.ButtonG23, "ButtonG23")
        Me.ButtonG23.ImageKey = ""
        Me.ButtonG23.Name = "ButtonG23"
        Me.ButtonG23.UseVisualStyleBackColor = True
        '
        'ButtonG10
        '
        resources.ApplyResources(Me.ButtonG10, "ButtonG10")
        Me.ButtonG10.ImageKey = ""
        Me.ButtonG10.Name = "ButtonG10"
        Me.ButtonG10.UseVisualStyleBackColor = True
        '
        'ButtonG16
        '
        resources.ApplyResources(Me.ButtonG16, "ButtonG16")
        Me.ButtonG16.ImageKey = ""
        Me.ButtonG16.Name = "ButtonG16"
        Me.ButtonG16.UseVisualStyleBackColor = True
        '
        'ButtonG6
        '
        resources.ApplyResources(Me.ButtonG6, "ButtonG6")
        Me.ButtonG6.ImageKey = ""
        Me.ButtonG6.Name = "ButtonG6"
        Me.ButtonG6.UseVisualStyleBackColor = True
        '
        'ButtonG9
        '
        resources.ApplyResources(Me.ButtonG9, "ButtonG9")
        Me.ButtonG9.ImageKey = ""
        Me.ButtonG9.Name = "ButtonG9"
        Me.ButtonG9.UseVisualStyleBackColor = True
        '
        'ButtonG3
        '
        resources.ApplyResources(Me.ButtonG3, "ButtonG3")
        Me.ButtonG3.ImageKey = ""
        Me.ButtonG3.Name = "ButtonG3"
        Me.ButtonG3.UseVisualStyleBackColor = True
        '
        'ButtonG2
        '
        resources.ApplyResources(Me.ButtonG2, "ButtonG2")
        Me.ButtonG2.ImageKey = ""
        Me.ButtonG2.Name = "ButtonG2"
        Me.ButtonG2.UseVisualStyleBackColor = True
        '
        'panelMath
        '
        resources.ApplyResources(Me.panelMath, "panelMath")
        Me.panelMath.Controls.Add(Me.ButtonM1)
        Me.panelMath.Controls.Add(Me.ButtonM30)
        Me.panelMath.Controls.Add(Me.ButtonM23)
        Me.panelMath.Controls.Add(Me.ButtonM16)
        Me.panelMath.Controls.Add(Me.ButtonM29)
        Me.panelMath.Controls.Add(Me.ButtonM9)
        Me.panelMath.Controls.Add(Me.ButtonM22)
        Me.panelMath.Controls.Add(Me.ButtonM15)
        Me.panelMath.Controls.Add(Me.ButtonM8)
        Me.panelMath.Controls.Add(Me.ButtonM26)
        Me.panelMath.Controls.Add(Me.ButtonM19)
        Me.panelMath.Controls.Add(Me.ButtonM12)
        Me.panelMath.Controls.Add(Me.ButtonM5)
        Me.panelMath.Controls.Add(Me.ButtonM28)
        Me.panelMath.Controls.Add(Me.ButtonM25)
        Me.panelMath.Controls.Add(Me.ButtonM21)
        Me.panelMath.Controls.Add(Me.ButtonM18)
        Me.panelMath.Controls.Add(Me.ButtonM14)
        Me.panelMath.Controls.Add(Me.ButtonM27)
        Me.panelMath.Controls.Add(Me.ButtonM11)
        Me.panelMath.Controls.Add(Me.ButtonM20)
        Me.panelMath.Controls.Add(Me.ButtonM7)
        Me.panelMath.Controls.Add(Me.ButtonM24)
        Me.panelMath.Controls.Add(Me.ButtonM13)
        Me.panelMath.Controls.Add(Me.ButtonM17)
        Me.panelMath.Controls.Add(Me.ButtonM4)
        Me.panelMath.Controls.Add(Me.ButtonM10)
        Me.panelMath.Controls.Add(Me.ButtonM6)
        Me.panelMath.Controls.Add(Me.ButtonM3)
        Me.panelMath.Controls.Add(Me.ButtonM2)
        Me.panelMath.Name = "panelMath"
        '
        'ButtonM1
        '
        resources.ApplyResources(Me.ButtonM1, "ButtonM1")
        Me.ButtonM1.ImageKey = ""
        Me.ButtonM1.Name = "ButtonM1"
        Me.ButtonM1.UseVisualStyleBackColor = True
        '
        'ButtonM30
        '
        resources.ApplyResources(Me.ButtonM30, "ButtonM30")
        Me.ButtonM30.ImageKey = ""
        Me.ButtonM30.Name = "ButtonM30"
        Me.ButtonM30.UseVisualStyleBackColor = True
        '
        'ButtonM23
        '
        resources.ApplyResources(Me.ButtonM23, "ButtonM23")
        Me.ButtonM23.ImageKey = ""
        Me.ButtonM23.Name = "ButtonM23"
        Me.ButtonM23.UseVisualStyleBackColor = True
        '
        'ButtonM16
        '
        resources.ApplyResources(Me.ButtonM16, "ButtonM16")
        Me.ButtonM16.ImageKey = ""
        Me.ButtonM16.Name = "ButtonM16"
        Me.ButtonM16.UseVisualStyleBackColor = True
        '
        'ButtonM29
        '
        resources.ApplyResources(Me.ButtonM29, "ButtonM29")
        Me.ButtonM29.ImageKey = ""
        Me.ButtonM29.Name = "ButtonM29"
        Me.ButtonM29.UseVisualStyleBackColor = True
        '
        'ButtonM9
        '
        resources.ApplyResources(Me.ButtonM9, "ButtonM9")
        Me.ButtonM9.ImageKey = ""
        Me.ButtonM9.Name = "ButtonM9"
        Me.ButtonM9.UseVisualStyleBackColor = True
        '
        'ButtonM22
        '
        resources.ApplyResources(Me.ButtonM22, "ButtonM22")
        Me.ButtonM22.ImageKey = ""
        Me.ButtonM22.Name = "ButtonM22"
        Me.ButtonM22.UseVisualStyleBackColor = True
        '
        'ButtonM15
        '
        resources.ApplyResources(Me.ButtonM15, "ButtonM15")
        Me.ButtonM15.ImageKey = ""
        Me.ButtonM15.Name = "ButtonM15"
        Me.ButtonM15.UseVisualStyleBackColor = True
        '
        'ButtonM8
        '
        resources.ApplyResources(Me.ButtonM8, "ButtonM8")
        Me.ButtonM8.ImageKey = ""
        Me.ButtonM8.Name = "ButtonM8"
        Me.ButtonM8.UseVisualStyleBackColor = True
        '
        'ButtonM26
        '
        resources.ApplyResources(Me.ButtonM26, "ButtonM26")
        Me.ButtonM26.ImageKey = ""
        Me.ButtonM26.Name = "ButtonM26"
        Me.ButtonM26.UseVisualStyleBackColor = True
        '
        'ButtonM19
        '
        resources.ApplyResources(Me.ButtonM19, "ButtonM19")
        Me.ButtonM19.ImageKey = ""
        Me.ButtonM19.Name = "ButtonM19"
        Me.ButtonM19.UseVisualStyleBackColor = True
        '
        'ButtonM12
        '
        resources.ApplyResources(Me.ButtonM12, "ButtonM12")
        Me.ButtonM12.ImageKey = ""
        Me.ButtonM12.Name = "ButtonM12"
        Me.ButtonM12.UseVisualStyleBackColor = True
        '
        'ButtonM5
        '
        resources.ApplyResources(Me.ButtonM5, "ButtonM5")
        Me.ButtonM5.ImageKey = ""
        Me.ButtonM5.Name = "ButtonM5"
        Me.ButtonM5.UseVisualStyleBackColor = True
        '
        'ButtonM28
        '
        resources.ApplyResources(Me.ButtonM28, "ButtonM28")
        Me.ButtonM28.ImageKey = ""
        Me.ButtonM28.Name = "ButtonM28"
        Me.ButtonM28.UseVisualStyleBackColor = True
        '
        'ButtonM25
        '
        resources.ApplyResources(Me.ButtonM25, "ButtonM25")
        Me.ButtonM25.ImageKey = ""
        Me.ButtonM25.Name = "ButtonM25"
        Me.ButtonM25.UseVisualStyleBackColor = True
        '
        'ButtonM21
        '
        resources.ApplyResources(Me.ButtonM21, "ButtonM21")
        Me.ButtonM21.ImageKey = ""
        Me.ButtonM21.Name = "ButtonM21"
        Me.ButtonM21.UseVisualStyleBackColor = True
        '
        'ButtonM18
        '
        resources.ApplyResources(Me.ButtonM18, "ButtonM18")
        Me.ButtonM18.ImageKey = ""
        Me.ButtonM18.Name = "ButtonM18"
        Me.ButtonM18.UseVisualStyleBackColor = True
        '
        'ButtonM14
        '
        resources.ApplyResources(Me.ButtonM14, "ButtonM14")
        Me.ButtonM14.ImageKey = ""
        Me.ButtonM14.Name = "ButtonM14"
        Me.ButtonM14.UseVisualStyleBackColor = True
        '
        'ButtonM27
        '
        resources.ApplyResources(Me.ButtonM27, "ButtonM27")
        Me.ButtonM27.ImageKey = ""
        Me.ButtonM27.Name = "ButtonM27"
        Me.ButtonM27.UseVisualStyleBackColor = True
        '
        'ButtonM11
        '
        resources.ApplyResources(Me.ButtonM11, "ButtonM11")
        Me.ButtonM11.ImageKey = ""
        Me.ButtonM11.Name = "ButtonM11"
        Me.ButtonM11.UseVisualStyleBackColor = True
        '
        'ButtonM20
        '
        resources.ApplyResources(Me.ButtonM20, "ButtonM20")
        Me.ButtonM20.ImageKey = ""
        Me.ButtonM20.Name = "ButtonM20"
        Me.ButtonM20.UseVisualStyleBackColor = True
        '
        'ButtonM7
        '
        resources.ApplyResources(Me.ButtonM7, "ButtonM7")
        Me.ButtonM7.ImageKey = ""
        Me.ButtonM7.Name = "ButtonM7"
        Me.ButtonM7.UseVisualStyleBackColor = True
        '
        'ButtonM24
        '
        resources.ApplyResources(Me.ButtonM24, "ButtonM24")
        Me.ButtonM24.ImageKey = ""
        Me.ButtonM24.Name = "ButtonM24"
        Me.ButtonM24.UseVisualStyleBackColor = True
        '
        'ButtonM13
        '
        resources.ApplyResources(Me.ButtonM13, "ButtonM13")
        Me.ButtonM13.ImageKey = ""
        Me.ButtonM13.Name = "ButtonM13"
        Me.ButtonM13.UseVisualStyleBackColor = True
        '
        'ButtonM17
        '
        resources.ApplyResources(Me.ButtonM17, "ButtonM17")
        Me.ButtonM17.ImageKey = ""
        Me.ButtonM17.Name = "ButtonM17"
        Me.ButtonM17.UseVisualStyleBackColor = True
        '
        'ButtonM4
        '
        resources.ApplyResources(Me.ButtonM4, "ButtonM4")
        Me.ButtonM4.ImageKey = ""
        Me.ButtonM4.Name = "ButtonM4"
        Me.ButtonM4.UseVisualStyleBackColor = True
        '
        'ButtonM10
        '
        resources.ApplyResources(Me.ButtonM10, "ButtonM10")
        Me.ButtonM10.ImageKey = ""
        Me.ButtonM10.Name = "ButtonM10"
        Me.ButtonM10.UseVisualStyleBackColor = True
        '
        'ButtonM6
        '
        resources.ApplyResources(Me.ButtonM6, "ButtonM6")
        Me.ButtonM6.ImageKey = ""
        Me.ButtonM6.Name = "ButtonM6"
        Me.ButtonM6.UseVisualStyleBackColor = True
        '
        'ButtonM3
        '
        resources.ApplyResources(Me.ButtonM3, "ButtonM3")
        Me.ButtonM3.ImageKey = ""
        Me.ButtonM3.Name = "ButtonM3"
        Me.ButtonM3.UseVisualStyleBackColor = True
        '
        'ButtonM2
        '
        resources.ApplyResources(Me.ButtonM2, "ButtonM2")
        Me.ButtonM2.ImageKey = ""
        Me.ButtonM2.Name = "ButtonM2"
        Me.ButtonM2.UseVisualStyleBackColor = True
        '
        'panelArrows
        '
        resources.ApplyResources(Me.panelArrows, "panelArrows")
        Me.panelArrows.Controls.Add(Me.ButtonA22)
        Me.panelArrows.Controls.Add(Me.ButtonA26)
        Me.panelArrows.Controls.Add(Me.ButtonA28)
        Me.panelArrows.Controls.Add(Me.ButtonA25)
        Me.panelArrows.Controls.Add(Me.ButtonA27)
        Me.panelArrows.Controls.Add(Me.ButtonA24)
        Me.panelArrows.Controls.Add(Me.ButtonA23)
        Me.panelArrows.Controls.Add(Me.ButtonA15)
        Me.panelArrows.Controls.Add(Me.ButtonA19)
        Me.panelArrows.Controls.Add(Me.ButtonA21)
        Me.panelArrows.Controls.Add(Me.ButtonA18)
        Me.panelArrows.Controls.Add(Me.ButtonA20)
        Me.panelArrows.Controls.Add(Me.ButtonA17)
        Me.panelArrows.Controls.Add(Me.ButtonA16)
        Me.panelArrows.Controls.Add(Me.ButtonA8)
        Me.panelArrows.Controls.Add(Me.ButtonA12)
        Me.panelArrows.Controls.Add(Me.ButtonA14)
        Me.panelArrows.Controls.Add(Me.ButtonA11)
        Me.panelArrows.Controls.Add(Me.ButtonA13)
        Me.panelArrows.Controls.Add(Me.ButtonA10)
        Me.panelArrows.Controls.Add(Me.ButtonA9)
        Me.panelArrows.Controls.Add(Me.ButtonA1)
        Me.panelArrows.Controls.Add(Me.ButtonA5)
        Me.panelArrows.Controls.Add(Me.ButtonA7)
        Me.panelArrows.Controls.Add(Me.ButtonA4)
        Me.panelArrows.Controls.Add(Me.ButtonA6)
        Me.panelArrows.Controls.Add(Me.ButtonA3)
        Me.panelArrows.Controls.Add(Me.ButtonA2)
        Me.panelArrows.Name = "panelArrows"
        '
        'ButtonA22
        '
        resources.ApplyResources(Me.ButtonA22, "ButtonA22")
        Me.ButtonA22.ImageKey = ""
        Me.ButtonA22.Name = "ButtonA22"
        Me.ButtonA22.UseVisualStyleBackColor = True
        '
        'ButtonA26
        '
        resources.ApplyResources(Me.ButtonA26, "ButtonA26")
        Me.ButtonA26.ImageKey = ""
        Me.ButtonA26.Name = "ButtonA26"
        Me.ButtonA26.UseVisualStyleBackColor = True
        '
        'ButtonA28
        '
        resources.ApplyResources(Me.ButtonA28, "ButtonA28")
        Me.ButtonA28.ImageKey = ""
        Me.ButtonA28.Name = "ButtonA28"
        Me.ButtonA28.UseVisualStyleBackColor = True
        '
        'ButtonA25
        '
        resources.ApplyResources(Me.ButtonA25, "ButtonA25")
        Me.ButtonA25.ImageKey = ""
        Me.ButtonA25.Name = "ButtonA25"
        Me.ButtonA25.UseVisualStyleBackColor = True
        '
        'ButtonA27
        '
        resources.ApplyResources(Me.ButtonA27, "ButtonA27")
        Me.ButtonA27.ImageKey = ""
        Me.ButtonA27.Name = "ButtonA27"
        Me.ButtonA27.UseVisualStyleBackColor = True
        '
        'ButtonA24
        '
        resources.ApplyResources(Me.ButtonA24, "ButtonA24")
        Me.ButtonA24.ImageKey = ""
        Me.ButtonA24.Name = "ButtonA24"
        Me.ButtonA24.UseVisualStyleBackColor = True
        '
        'ButtonA23
        '
        resources.ApplyResources(Me.ButtonA23, "ButtonA23")
        Me.ButtonA23.ImageKey = ""
        Me.ButtonA23.Name = "ButtonA23"
        Me.ButtonA23.UseVisualStyleBackColor = True
        '
        'ButtonA15
        '
        resources.ApplyResources(Me.ButtonA15, "ButtonA15")
        Me.ButtonA15.ImageKey = ""
        Me.ButtonA15.Name = "ButtonA15"
        Me.ButtonA15.UseVisualStyleBackColor = True
        '
        'ButtonA19
        '
        resources.ApplyResources(Me.ButtonA19, "ButtonA19")
        Me.ButtonA19.ImageKey = ""
        Me.ButtonA19.Name = "ButtonA19"
        Me.ButtonA19.UseVisualStyleBackColor = True
        '
        'ButtonA21
        '
        resources.ApplyResources(Me.ButtonA21, "ButtonA21")
        Me.ButtonA21.ImageKey = ""
        Me.ButtonA21.Name = "ButtonA21"
        Me.ButtonA21.UseVisualStyleBackColor = True
        '
        'ButtonA18
        '
        resources.ApplyResources(Me.ButtonA18, "ButtonA18")
        Me.ButtonA18.ImageKey = ""
        Me.ButtonA18.Name = "ButtonA18"
        Me.ButtonA18.UseVisualStyleBackColor = True
        '
        'ButtonA20
        '
        resources.ApplyResources(Me.ButtonA20, "ButtonA20")
        Me.ButtonA20.ImageKey = ""
        Me.ButtonA20.Name = "ButtonA20"
        Me.ButtonA20.UseVisualStyleBackColor = True
        '
        'ButtonA17
        '
        resources.ApplyResources(Me.ButtonA17, "ButtonA17")
        Me.ButtonA17.ImageKey = ""
        Me.ButtonA17.Name = "ButtonA17"
        Me.ButtonA17.UseVisualStyleBackColor = True
        '
        'ButtonA16
        '
        resources.ApplyResources(Me.ButtonA16, "ButtonA16")
        Me.ButtonA16.ImageKey = ""
        Me.ButtonA16.Name = "ButtonA16"
        Me.ButtonA16.UseVisualStyleBackColor = True
        '
        'ButtonA8
        '
        resources.ApplyResources(Me.ButtonA8, "ButtonA8")
        Me.ButtonA8.ImageKey = ""
        Me.ButtonA8.Name = "ButtonA8"
        Me.ButtonA8.UseVisualStyleBackColor = True
        '
        'ButtonA12
        '
        resources.ApplyResources(Me.ButtonA12, "ButtonA12")
        Me.ButtonA12.ImageKey = ""
        Me.ButtonA12.Name = "ButtonA12"
        Me.ButtonA12.UseVisualStyleBackColor = True
        '
        'ButtonA14
        '
        resources.ApplyResources(Me.ButtonA14, "ButtonA14")
        Me.ButtonA14.ImageKey = ""
        Me.ButtonA14.Name = "ButtonA14"
        Me.ButtonA14.UseVisualStyleBackColor = True
        '
        'ButtonA11
        '
        resources.ApplyResources(Me.ButtonA11, "ButtonA11")
        Me.ButtonA11.ImageKey = ""
        Me.ButtonA11.Name = "ButtonA11"
        Me.ButtonA11.UseVisualStyleBackColor = True
        '
        'ButtonA13
        '
        resources.ApplyResources(Me.ButtonA13, "ButtonA13")
        Me.ButtonA13.ImageKey = ""
        Me.ButtonA13.Name = "ButtonA13"
        Me.ButtonA13.UseVisualStyleBackColor = True
        '
        'ButtonA10
        '
        resources.ApplyResources(Me.ButtonA10, "ButtonA10")
        Me.ButtonA10.ImageKey = ""
        Me.ButtonA10.Name = "ButtonA10"
        Me.ButtonA10.UseVisualStyleBackColor = True
        '
        'ButtonA9
        '
        resources.ApplyResources(Me.ButtonA9, "ButtonA9")
        Me.ButtonA9.ImageKey = ""
        Me.ButtonA9.Name = "ButtonA9"
        Me.ButtonA9.UseVisualStyleBackColor = True
        '
        'ButtonA1
        '
        resources.ApplyResources(Me.ButtonA1, "ButtonA1")
        Me.ButtonA1.ImageKey = ""
        Me.ButtonA1.Name = "ButtonA1"
        Me.ButtonA1.UseVisualStyleBackColor = True
        '
        'ButtonA5
        '
        resources.ApplyResources(Me.ButtonA5, "ButtonA5")
        Me.ButtonA5.ImageKey = ""
        Me.ButtonA5.Name = "ButtonA5"
        Me.ButtonA5.UseVisualStyleBackColor = True
        '
        'ButtonA7
        '
        resources.ApplyResources(Me.ButtonA7, "ButtonA7")
        Me.ButtonA7.ImageKey = ""
        Me.ButtonA7.Name = "ButtonA7"
        Me.ButtonA7.UseVisualStyleBackColor = True
        '
        'ButtonA4
        '
        resources.ApplyResources(Me.ButtonA4, "ButtonA4")
        Me.ButtonA4.ImageKey = ""
        Me.ButtonA4.Name = "ButtonA4"
        Me.ButtonA4.UseVisualStyleBackColor = True
        '
        'ButtonA6
        '
        resources.ApplyResources(Me.ButtonA6, "ButtonA6")
        Me.ButtonA6.ImageKey = ""
        Me.ButtonA6.Name = "ButtonA6"
        Me.ButtonA6.UseVisualStyleBackColor = True
        '
        'ButtonA3
        '
        resources.ApplyResources(Me.ButtonA3, "ButtonA3")
        Me.ButtonA3.ImageKey = ""
        Me.ButtonA3.Name = "ButtonA3"
        Me.ButtonA3.UseVisualStyleBackColor = True
        '
        'ButtonA2
        '
        resources.ApplyResources(Me.ButtonA2, "ButtonA2")
        Me.ButtonA2.ImageKey = ""
        Me.ButtonA2.Name = "ButtonA2"
        Me.ButtonA2.UseVisualStyleBackColor = True
        '
        'ButtonS2
        '
        resources.ApplyResources(Me.ButtonS2, "ButtonS2")
        Me.ButtonS2.ImageKey = ""
        Me.ButtonS2.Name = "ButtonS2"
        Me.ButtonS2.UseVisualStyleBackColor = True
        '
        'ButtonS3
        '
        resources.ApplyResources(Me.ButtonS3, "ButtonS3")
        Me.ButtonS3.ImageKey = ""
        Me.ButtonS3.Name = "ButtonS3"
        Me.ButtonS3.UseVisualStyleBackColor = True
        '
        'ButtonS16
        '
        resources.ApplyResources(Me.ButtonS16, "ButtonS16")
        Me.ButtonS16.ImageKey = ""
        Me.ButtonS16.Name = "ButtonS16"
        Me.ButtonS16.UseVisualStyleBackColor = True
        '
        'ButtonS6
        '
        resources.ApplyResources(Me.ButtonS6, "ButtonS6")
        Me.ButtonS6.ImageKey = ""
        Me.ButtonS6.Name = "ButtonS6"
        Me.ButtonS6.UseVisualStyleBackColor = True
        '
        'ButtonS17
        '
        resources.ApplyResources(Me.ButtonS17, "ButtonS17")
        Me.ButtonS17.ImageKey = ""
        Me.ButtonS17.Name = "ButtonS17"
        Me.ButtonS17.UseVisualStyleBackColor = True
        '
        'ButtonS4
        '
        resources.ApplyResources(Me.ButtonS4, "ButtonS4")
        Me.ButtonS4.ImageKey = ""
        Me.ButtonS4.Name = "ButtonS4"
        Me.ButtonS4.UseVisualStyleBackColor = True
        '
        'ButtonS20
        '
        resources.ApplyResources(Me.ButtonS20, "ButtonS20")
        Me.ButtonS20.ImageKey = ""
        Me.ButtonS20.Name = "ButtonS20"
        Me.ButtonS20.UseVisualStyleBackColor = True
        '
        'ButtonS7
        '
        resources.ApplyResources(Me.ButtonS7, "ButtonS7")
        Me.ButtonS7.ImageKey = ""
        Me.ButtonS7.Name = "ButtonS7"
        Me.ButtonS7.UseVisualStyleBackColor = True
        '
        'ButtonS18
        '
        resources.ApplyResources(Me.ButtonS18, "ButtonS18")
        Me.ButtonS18.ImageKey = ""
        Me.ButtonS18.Name = "ButtonS18"
        Me.ButtonS18.UseVisualStyleBackColor = True
        '
        'ButtonS5
        '
        resources.ApplyResources(Me.ButtonS5, "ButtonS5")
        Me.ButtonS5.ImageKey = ""
        Me.ButtonS5.Name = "ButtonS5"
        Me.ButtonS5.UseVisualStyleBackColor = True
        '
        'ButtonS21
        '
        resources.ApplyResources(Me.ButtonS21, "ButtonS21")
        Me.ButtonS21.ImageKey = ""
        Me.ButtonS21.Name = "ButtonS21"
        Me.ButtonS21.UseVisualStyleBackColor = True
        '
        'ButtonS1
        '
        resources.ApplyResources(Me.ButtonS1, "ButtonS1")
        Me.ButtonS1.ImageKey = ""
        Me.ButtonS1.Name = "ButtonS1"
        Me.ButtonS1.UseVisualStyleBackColor = True
        '
        'ButtonS19
        '
        resources.ApplyResources(Me.ButtonS19, "ButtonS19")
        Me.ButtonS19.ImageKey = ""
        Me.ButtonS19.Name = "ButtonS19"
        Me.ButtonS19.UseVisualStyleBackColor = True
        '
        'ButtonS9
        '
        resources.ApplyResources(Me.ButtonS9, "ButtonS9")
        Me.ButtonS9.ImageKey = ""
        Me.ButtonS9.Name = "ButtonS9"
        Me.ButtonS9.UseVisualStyleBackColor = True
        '
        'ButtonS15
        '
        resources.ApplyResources(Me.ButtonS15, "ButtonS15")
        Me.ButtonS15.ImageKey = ""
        Me.ButtonS15.Name = "ButtonS15"
        Me.ButtonS15.UseVisualStyleBackColor = True
        '
        'ButtonS10
        '
        resources.ApplyResources(Me.ButtonS10, "ButtonS10")
        Me.ButtonS10.ImageKey = ""
        Me.ButtonS10.Name = "ButtonS10"
        Me.ButtonS10.UseVisualStyleBackColor = True
        '
        'ButtonS23
        '
        resources.ApplyResources(Me.ButtonS23, "ButtonS23")
        Me.ButtonS23.ImageKey = ""
        Me.ButtonS23.Name = "ButtonS23"
        Me.ButtonS23.UseVisualStyleBackColor = True
        '
        'ButtonS11
        '
        resources.ApplyResources(Me.ButtonS11, "ButtonS11")
        Me.ButtonS11.ImageKey = ""
        Me.ButtonS11.Name = "ButtonS11"
        Me.ButtonS11.UseVisualStyleBackColor = True
        '
        'ButtonS24
        '
        resources.ApplyResources(Me.ButtonS24, "ButtonS24")
        Me.ButtonS24.ImageKey = ""
        Me.ButtonS24.Name = "ButtonS24"
        Me.ButtonS24.UseVisualStyleBackColor = True
        '
        'ButtonS12
        '
        resources.ApplyResources(Me.ButtonS12, "ButtonS12")
        Me.ButtonS12.ImageKey = ""
        Me.ButtonS12.Name = "ButtonS12"
        Me.ButtonS12.UseVisualStyleBackColor = True
        '
        'ButtonS25
        '
        resources.ApplyResources(Me.ButtonS25, "ButtonS25")
        Me.ButtonS25.ImageKey = ""
        Me.ButtonS25.Name = "ButtonS25"
        Me.ButtonS25.UseVisualStyleBackColor = True
        '
        'ButtonS13
        '
        resources.ApplyResources(Me.ButtonS13, "ButtonS13")
        Me.ButtonS13.ImageKey = ""
        Me.ButtonS13.Name = "ButtonS13"
        Me.ButtonS13.UseVisualStyleBackColor = True
        '
        'ButtonS26
        '
        resources.ApplyResources(Me.ButtonS26, "ButtonS26")
        Me.ButtonS26.ImageKey = ""
        Me.ButtonS26.Name = "ButtonS26"
        Me.ButtonS26.UseVisualStyleBackColor = True
        '
        'ButtonS14
        '
        resources.ApplyResources(Me.ButtonS14, "ButtonS14")
        Me.ButtonS14.ImageKey = ""
        Me.ButtonS14.Name = "ButtonS14"
        Me.ButtonS14.UseVisualStyleBackColor = True
        '
        'ButtonS27
        '
        resources.ApplyResources(Me.ButtonS27, "ButtonS27")
        Me.ButtonS27.ImageKey = ""
        Me.ButtonS27.Name = "ButtonS27"
        Me.ButtonS27.UseVisualStyleBackColor = True
        '
        'ButtonS28
        '
        resources.ApplyResources(Me.ButtonS28, "ButtonS28")
        Me.ButtonS28.ImageKey = ""
        Me.ButtonS28.Name = "ButtonS28"
        Me.ButtonS28.UseVisualStyleBackColor = True
        '
        'ButtonS8
        '
        resources.ApplyResources(Me.ButtonS8, "ButtonS8")
        Me.ButtonS8.ImageKey = ""
        Me.ButtonS8.Name = "ButtonS8"
        Me.ButtonS8.UseVisualStyleBackColor = True
        '
        'ButtonS22
        '
        resources.ApplyResources(Me.ButtonS22, "ButtonS22")
        Me.ButtonS22.ImageKey = ""
        Me.ButtonS22.Name = "ButtonS22"
        Me.ButtonS22.UseVisualStyleBackColor = True
        '
        'panelMisc
        '
        resources.ApplyResources(Me.panelMisc, "panelMisc")
        Me.panelMisc.Controls.Add(Me.ButtonS22)
        Me.panelMisc.Controls.Add(Me.ButtonS8)
        Me.panelMisc.Controls.Add(Me.ButtonS28)
        Me.panelMisc.Controls.Add(Me.ButtonS27)
        Me.panelMisc.Controls.Add(Me.ButtonS14)
        Me.panelMisc.Controls.Add(Me.ButtonS26)
        Me.panelMisc.Controls.Add(Me.ButtonS13)
        Me.panelMisc.Controls.Add(Me.ButtonS25)
        Me.panelMisc.Controls.Add(Me.ButtonS12)
        Me.panelMisc.Controls.Add(Me.ButtonS24)
        Me.panelMisc.Controls.Add(Me.ButtonS11)
        Me.panelMisc.Controls.Add(Me.ButtonS23)
        Me.panelMisc.Controls.Add(Me.ButtonS10)
        Me.panelMisc.Controls.Add(Me.ButtonS15)
        Me.panelMisc.Controls.Add(Me.ButtonS9)
        Me.panelMisc.Controls.Add(Me.ButtonS19)
        Me.panelMisc.Controls.Add(Me.ButtonS1)
        Me.panelMisc.Controls.Add(Me.ButtonS21)
        Me.panelMisc.Controls.Add(Me.ButtonS5)
        Me.panelMisc.Controls.Add(Me.ButtonS18)
        Me.panelMisc.Controls.Add(Me.ButtonS7)
        Me.panelMisc.Controls.Add(Me.ButtonS20)
        Me.panelMisc.Controls.Add(Me.ButtonS4)
        Me.panelMisc.Controls.Add(Me.ButtonS17)
        Me.panelMisc.Controls.Add(Me.ButtonS6)
        Me.panelMisc.Controls.Add(Me.ButtonS16)
        Me.panelMisc.Controls.Add(Me.ButtonS3)
        Me.panelMisc.Controls.Add(Me.ButtonS2)
        Me.panelMisc.Name = "panelMisc"
        '
        'taskPaneSymbols
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.panelMisc)
        Me.Controls.Add(Me.panelArrows)
        Me.Controls.Add(Me.panelMath)
        Me.Controls.Add(Me.panelGreek)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "taskPaneSymbols"
        Me.panelGreek.ResumeLayout(False)
        Me.panelMath.ResumeLayout(False)
        Me.panelArrows.ResumeLayout(False)
        Me.panelMisc.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents panelGreek As System.Windows.Forms.Panel
    Friend WithEvents ButtonG1 As System.Windows.Forms.Button
    Friend WithEvents ButtonG22 As System.Windows.Forms.Button
    Friend WithEvents ButtonG15 As System.Windows.Forms.Button
    Friend WithEvents ButtonG8 As System.Windows.Forms.Button
    Friend WithEvents ButtonG26 As System.Windows.Forms.Button
    Friend WithEvents ButtonG19 As System.Windows.Forms.Button
    Friend WithEvents ButtonG12 As System.Windows.Forms.Button
    Friend WithEvents ButtonG5 As System.Windows.Forms.Button
    Friend WithEvents ButtonG28 As System.Windows.Forms.Button
    Friend WithEvents ButtonG25 As System.Windows.Forms.Button
    Friend WithEvents ButtonG21 As System.Windows.Forms.Button
    Friend WithEvents ButtonG18 As System.Windows.Forms.Button
    Friend WithEvents ButtonG14 As System.Windows.Forms.Button
    Friend WithEvents ButtonG27 As System.Windows.Forms.Button
    Friend WithEvents ButtonG11 As System.Windows.Forms.Button
    Friend WithEvents ButtonG20 As System.Windows.Forms.Button
    Friend WithEvents ButtonG7 As System.Windows.Forms.Button
    Friend WithEvents ButtonG24 As System.Windows.Forms.Button
    Friend WithEvents ButtonG13 As System.Windows.Forms.Button
    Friend WithEvents ButtonG17 As System.Windows.Forms.Button
    Friend WithEvents ButtonG4 As System.Windows.Forms.Button
    Friend WithEvents ButtonG23 As System.Windows.Forms.Button
    Friend WithEvents ButtonG10 As System.Windows.Forms.Button
    Friend WithEvents ButtonG16 As System.Windows.Forms.Button
    Friend WithEvents ButtonG6 As System.Windows.Forms.Button
    Friend WithEvents ButtonG9 As System.Windows.Forms.Button
    Friend WithEvents ButtonG3 As System.Windows.Forms.Button
    Friend WithEvents ButtonG2 As System.Windows.Forms.Button
    Friend WithEvents panelMath As System.Windows.Forms.Panel
    Friend WithEvents ButtonM1 As System.Windows.Forms.Button
    Friend WithEvents ButtonM30 As System.Windows.Forms.Button
    Friend WithEvents ButtonM23 As System.Windows.Forms.Button
    Friend WithEvents ButtonM16 As System.Windows.Forms.Button
    Friend WithEvents ButtonM29 As System.Windows.Forms.Button
    Friend WithEvents ButtonM9 As System.Windows.Forms.Button
    Friend WithEvents ButtonM22 As System.Windows.Forms.Button
    Friend WithEvents ButtonM15 As System.Windows.Forms.Button
    Friend WithEvents ButtonM8 As System.Windows.Forms.Button
    Friend WithEvents ButtonM26 As System.Windows.Forms.Button
    Friend WithEvents ButtonM19 As System.Windows.Forms.Button
    Friend WithEvents ButtonM12 As System.Windows.Forms.Button
    Friend WithEvents ButtonM5 As System.Windows.Forms.Button
    Friend WithEvents ButtonM28 As System.Windows.Forms.Button
    Friend WithEvents ButtonM25 As System.Windows.Forms.Button
    Friend WithEvents ButtonM21 As System.Windows.Forms.Button
    Friend WithEvents ButtonM18 As System.Windows.Forms.Button
    Friend WithEvents ButtonM14 As System.Windows.Forms.Button
    Friend WithEvents ButtonM27 As System.Windows.Forms.Button
    Friend WithEvents ButtonM11 As System.Windows.Forms.Button
    Friend WithEvents ButtonM20 As System.Windows.Forms.Button
    Friend WithEvents ButtonM7 As System.Windows.Forms.Button
    Friend WithEvents ButtonM24 As System.Windows.Forms.Button
    Friend WithEvents ButtonM13 As System.Windows.Forms.Button
    Friend WithEvents ButtonM17 As System.Windows.Forms.Button
    Friend WithEvents ButtonM4 As System.Windows.Forms.Button
    Friend WithEvents ButtonM10 As System.Windows.Forms.Button
    Friend WithEvents ButtonM6 As System.Windows.Forms.Button
    Friend WithEvents ButtonM3 As System.Windows.Forms.Button
    Friend WithEvents ButtonM2 As System.Windows.Forms.Button
    Friend WithEvents panelArrows As System.Windows.Forms.Panel
    Friend WithEvents ButtonA22 As System.Windows.Forms.Button
    Friend WithEvents ButtonA26 As System.Windows.Forms.Button
    Friend WithEvents ButtonA28 As System.Windows.Forms.Button
    Friend WithEvents ButtonA25 As System.Windows.Forms.Button
    Friend WithEvents ButtonA27 As System.Windows.Forms.Button
    Friend WithEvents ButtonA24 As System.Windows.Forms.Button
    Friend WithEvents ButtonA23 As System.Windows.Forms.Button
    Friend WithEvents ButtonA15 As System.Windows.Forms.Button
    Friend WithEvents ButtonA19 As System.Windows.Forms.Button
    Friend WithEvents ButtonA21 As System.Windows.Forms.Button
    Friend WithEvents ButtonA18 As System.Windows.Forms.Button
    Friend WithEvents ButtonA20 As System.Windows.Forms.Button
    Friend WithEvents ButtonA17 As System.Windows.Forms.Button
    Friend WithEvents ButtonA16 As System.Windows.Forms.Button
    Friend WithEvents ButtonA8 As System.Windows.Forms.Button
    Friend WithEvents ButtonA12 As System.Windows.Forms.Button
    Friend WithEvents ButtonA14 As System.Windows.Forms.Button
    Friend WithEvents ButtonA11 As System.Windows.Forms.Button
    Friend WithEvents ButtonA13 As System.Windows.Forms.Button
    Friend WithEvents ButtonA10 As System.Windows.Forms.Button
    Friend WithEvents ButtonA9 As System.Windows.Forms.Button
    Friend WithEvents ButtonA1 As System.Windows.Forms.Button
    Friend WithEvents ButtonA5 As System.Windows.Forms.Button
    Friend WithEvents ButtonA7 As System.Windows.Forms.Button
    Friend WithEvents ButtonA4 As System.Windows.Forms.Button
    Friend WithEvents ButtonA6 As System.Windows.Forms.Button
    Friend WithEvents ButtonA3 As System.Windows.Forms.Button
    Friend WithEvents ButtonA2 As System.Windows.Forms.Button
    Friend WithEvents ButtonS2 As System.Windows.Forms.Button
    Friend WithEvents ButtonS3 As System.Windows.Forms.Button
    Friend WithEvents ButtonS16 As System.Windows.Forms.Button
    Friend WithEvents ButtonS6 As System.Windows.Forms.Button
    Friend WithEvents ButtonS17 As System.Windows.Forms.Button
    Friend WithEvents ButtonS4 As System.Windows.Forms.Button
    Friend WithEvents ButtonS20 As System.Windows.Forms.Button
    Friend WithEvents ButtonS7 As System.Windows.Forms.Button
    Friend WithEvents ButtonS18 As System.Windows.Forms.Button
    Friend WithEvents ButtonS5 As System.Windows.Forms.Button
    Friend WithEvents ButtonS21 As System.Windows.Forms.Button
    Friend WithEvents ButtonS1 As System.Windows.Forms.Button
    Friend WithEvents ButtonS19 As System.Windows.Forms.Button
    Friend WithEvents ButtonS9 As System.Windows.Forms.Button
    Friend WithEvents ButtonS15 As System.Windows.Forms.Button
    Friend WithEvents ButtonS10 As System.Windows.Forms.Button
    Friend WithEvents ButtonS23 As System.Windows.Forms.Button
    Friend WithEvents ButtonS11 As System.Windows.Forms.Button
    Friend WithEvents ButtonS24 As System.Windows.Forms.Button
    Friend WithEvents ButtonS12 As System.Windows.Forms.Button
    Friend WithEvents ButtonS25 As System.Windows.Forms.Button
    Friend WithEvents ButtonS13 As System.Windows.Forms.Button
    Friend WithEvents ButtonS26 As System.Windows.Forms.Button
    Friend WithEvents ButtonS14 As System.Windows.Forms.Button
    Friend WithEvents ButtonS27 As System.Windows.Forms.Button
    Friend WithEvents ButtonS28 As System.Windows.Forms.Button
    Friend WithEvents ButtonS8 As System.Windows.Forms.Button
    Friend WithEvents ButtonS22 As System.Windows.Forms.Button
    Friend WithEvents panelMisc As System.Windows.Forms.Panel

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBoxOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBoxOptions))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.optShrinkRight = New System.Windows.Forms.RadioButton
        Me.optShrinkLeft = New System.Windows.Forms.RadioButton
        Me.optBackgroundCol = New SoftwareBox.ctlColorPicker
        Me.optImgHeight = New System.Windows.Forms.NumericUpDown
        Me.optImgWidth = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.optTopTextOrImage = New SoftwareBox.ctlTextOrImage
        Me.optTopLogoMargin = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.optTopLogoVertAlign = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.optTopLogoHorizAlign = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.optTopSize = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.optTopBackgroundCol = New SoftwareBox.ctlColorPicker
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optApplyColorMaskToScreenshot = New System.Windows.Forms.CheckBox
        Me.optApplyMaskToBackground = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.optMiddleMargin = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.optMiddleVertAlign = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.optMiddleHorizAlign = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.optScreenShot = New SoftwareBox.ctlImageSelector
        Me.optMiddleBackgroundImg = New SoftwareBox.ctlImageSelector
        Me.optMiddleTextOrImage = New SoftwareBox.ctlTextOrImage
        Me.optMaskColor = New SoftwareBox.ctlColorPicker
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.optBottomTextOrImage = New SoftwareBox.ctlTextOrImage
        Me.optBottomMargin = New System.Windows.Forms.NumericUpDown
        Me.Label16 = New System.Windows.Forms.Label
        Me.optBottomVertAlign = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.optBottomHorizAlign = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.optBottomSize = New System.Windows.Forms.NumericUpDown
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.optBottomBackCol = New SoftwareBox.ctlColorPicker
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.optSideDarkness = New System.Windows.Forms.NumericUpDown
        Me.Label24 = New System.Windows.Forms.Label
        Me.optSideAlignment = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.optSideThickness = New System.Windows.Forms.NumericUpDown
        Me.Label25 = New System.Windows.Forms.Label
        Me.optSideTextOrImage = New SoftwareBox.ctlTextOrImage
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optImgHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optImgWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.optTopLogoMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optTopSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.optMiddleMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.optBottomMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBottomSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.optSideDarkness, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSideThickness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(9, 18)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(544, 579)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.optShrinkRight)
        Me.TabPage1.Controls.Add(Me.optShrinkLeft)
        Me.TabPage1.Controls.Add(Me.optBackgroundCol)
        Me.TabPage1.Controls.Add(Me.optImgHeight)
        Me.TabPage1.Controls.Add(Me.optImgWidth)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(536, 553)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Box Image"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(211, 126)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(78, 104)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 10
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(127, 126)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(78, 104)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'optShrinkRight
        '
        Me.optShrinkRight.AutoSize = True
        Me.optShrinkRight.Checked = True
        Me.optShrinkRight.Location = New System.Drawing.Point(244, 107)
        Me.optShrinkRight.Name = "optShrinkRight"
        Me.optShrinkRight.Size = New System.Drawing.Size(14, 13)
        Me.optShrinkRight.TabIndex = 8
        Me.optShrinkRight.TabStop = True
        Me.optShrinkRight.UseVisualStyleBackColor = True
        '
        'optShrinkLeft
        '
        Me.optShrinkLeft.AutoSize = True
        Me.optShrinkLeft.Location = New System.Drawing.Point(157, 107)
        Me.optShrinkLeft.Name = "optShrinkLeft"
        Me.optShrinkLeft.Size = New System.Drawing.Size(14, 13)
        Me.optShrinkLeft.TabIndex = 7
        Me.optShrinkLeft.UseVisualStyleBackColor = True
        '
        'optBackgroundCol
        '
        Me.optBackgroundCol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optBackgroundCol.Location = New System.Drawing.Point(127, 73)
        Me.optBackgroundCol.Name = "optBackgroundCol"
        Me.optBackgroundCol.Size = New System.Drawing.Size(20, 20)
        Me.optBackgroundCol.TabIndex = 6
        '
        'optImgHeight
        '
        Me.optImgHeight.Location = New System.Drawing.Point(127, 47)
        Me.optImgHeight.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.optImgHeight.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.optImgHeight.Name = "optImgHeight"
        Me.optImgHeight.Size = New System.Drawing.Size(85, 20)
        Me.optImgHeight.TabIndex = 5
        Me.optImgHeight.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'optImgWidth
        '
        Me.optImgWidth.Location = New System.Drawing.Point(127, 21)
        Me.optImgWidth.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.optImgWidth.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.optImgWidth.Name = "optImgWidth"
        Me.optImgWidth.Size = New System.Drawing.Size(85, 20)
        Me.optImgWidth.TabIndex = 4
        Me.optImgWidth.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(52, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Orientation"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(13, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Background Color"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(39, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Image Height"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(43, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Image Width"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.optTopTextOrImage)
        Me.TabPage2.Controls.Add(Me.optTopLogoMargin)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.optTopLogoVertAlign)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.optTopLogoHorizAlign)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.optTopSize)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.optTopBackgroundCol)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(536, 553)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Top Section"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'optTopTextOrImage
        '
        Me.optTopTextOrImage.Location = New System.Drawing.Point(55, 73)
        Me.optTopTextOrImage.Name = "optTopTextOrImage"
        Me.optTopTextOrImage.Size = New System.Drawing.Size(412, 181)
        Me.optTopTextOrImage.TabIndex = 18
        '
        'optTopLogoMargin
        '
        Me.optTopLogoMargin.Location = New System.Drawing.Point(148, 329)
        Me.optTopLogoMargin.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.optTopLogoMargin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.optTopLogoMargin.Name = "optTopLogoMargin"
        Me.optTopLogoMargin.Size = New System.Drawing.Size(51, 20)
        Me.optTopLogoMargin.TabIndex = 17
        Me.optTopLogoMargin.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(52, 331)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Margin/Border"
        '
        'optTopLogoVertAlign
        '
        Me.optTopLogoVertAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.optTopLogoVertAlign.FormattingEnabled = True
        Me.optTopLogoVertAlign.Items.AddRange(New Object() {"Top", "Center", "Bottom"})
        Me.optTopLogoVertAlign.Location = New System.Drawing.Point(149, 297)
        Me.optTopLogoVertAlign.Name = "optTopLogoVertAlign"
        Me.optTopLogoVertAlign.Size = New System.Drawing.Size(102, 21)
        Me.optTopLogoVertAlign.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(31, 300)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Vertical Alignment"
        '
        'optTopLogoHorizAlign
        '
        Me.optTopLogoHorizAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.optTopLogoHorizAlign.FormattingEnabled = True
        Me.optTopLogoHorizAlign.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.optTopLogoHorizAlign.Location = New System.Drawing.Point(148, 260)
        Me.optTopLogoHorizAlign.Name = "optTopLogoHorizAlign"
        Me.optTopLogoHorizAlign.Size = New System.Drawing.Size(102, 21)
        Me.optTopLogoHorizAlign.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(17, 268)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(123, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Horizontal Alignment"
        '
        'optTopSize
        '
        Me.optTopSize.Location = New System.Drawing.Point(149, 19)
        Me.optTopSize.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.optTopSize.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.optTopSize.Name = "optTopSize"
        Me.optTopSize.Size = New System.Drawing.Size(59, 20)
        Me.optTopSize.TabIndex = 3
        Me.optTopSize.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(78, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Top Color"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(62, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Top Size (%)"
        '
        'optTopBackgroundCol
        '
        Me.optTopBackgroundCol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optTopBackgroundCol.Location = New System.Drawing.Point(149, 47)
        Me.optTopBackgroundCol.Name = "optTopBackgroundCol"
        Me.optTopBackgroundCol.Size = New System.Drawing.Size(20, 20)
        Me.optTopBackgroundCol.TabIndex = 4
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.optMiddleMargin)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.optMiddleVertAlign)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.optMiddleHorizAlign)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.optScreenShot)
        Me.TabPage3.Controls.Add(Me.optMiddleBackgroundImg)
        Me.TabPage3.Controls.Add(Me.optMiddleTextOrImage)
        Me.TabPage3.Controls.Add(Me.optMaskColor)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(536, 553)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Middle Section"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optApplyColorMaskToScreenshot)
        Me.GroupBox1.Controls.Add(Me.optApplyMaskToBackground)
        Me.GroupBox1.Location = New System.Drawing.Point(213, 209)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(251, 42)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Apply Color Mask To "
        '
        'optApplyColorMaskToScreenshot
        '
        Me.optApplyColorMaskToScreenshot.AutoSize = True
        Me.optApplyColorMaskToScreenshot.Location = New System.Drawing.Point(151, 19)
        Me.optApplyColorMaskToScreenshot.Name = "optApplyColorMaskToScreenshot"
        Me.optApplyColorMaskToScreenshot.Size = New System.Drawing.Size(80, 17)
        Me.optApplyColorMaskToScreenshot.TabIndex = 1
        Me.optApplyColorMaskToScreenshot.Text = "Screenshot"
        Me.optApplyColorMaskToScreenshot.UseVisualStyleBackColor = True
        '
        'optApplyMaskToBackground
        '
        Me.optApplyMaskToBackground.AutoSize = True
        Me.optApplyMaskToBackground.Location = New System.Drawing.Point(16, 19)
        Me.optApplyMaskToBackground.Name = "optApplyMaskToBackground"
        Me.optApplyMaskToBackground.Size = New System.Drawing.Size(116, 17)
        Me.optApplyMaskToBackground.TabIndex = 0
        Me.optApplyMaskToBackground.Text = "Background Image"
        Me.optApplyMaskToBackground.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(95, 113)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 13)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "Screenshot"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(53, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(113, 13)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Background Image"
        '
        'optMiddleMargin
        '
        Me.optMiddleMargin.Location = New System.Drawing.Point(174, 514)
        Me.optMiddleMargin.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.optMiddleMargin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.optMiddleMargin.Name = "optMiddleMargin"
        Me.optMiddleMargin.Size = New System.Drawing.Size(51, 20)
        Me.optMiddleMargin.TabIndex = 28
        Me.optMiddleMargin.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(78, 516)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Margin/Border"
        '
        'optMiddleVertAlign
        '
        Me.optMiddleVertAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.optMiddleVertAlign.FormattingEnabled = True
        Me.optMiddleVertAlign.Items.AddRange(New Object() {"Top", "Center", "Bottom"})
        Me.optMiddleVertAlign.Location = New System.Drawing.Point(175, 482)
        Me.optMiddleVertAlign.Name = "optMiddleVertAlign"
        Me.optMiddleVertAlign.Size = New System.Drawing.Size(102, 21)
        Me.optMiddleVertAlign.TabIndex = 26
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(57, 485)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(109, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Vertical Alignment"
        '
        'optMiddleHorizAlign
        '
        Me.optMiddleHorizAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.optMiddleHorizAlign.FormattingEnabled = True
        Me.optMiddleHorizAlign.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.optMiddleHorizAlign.Location = New System.Drawing.Point(174, 445)
        Me.optMiddleHorizAlign.Name = "optMiddleHorizAlign"
        Me.optMiddleHorizAlign.Size = New System.Drawing.Size(102, 21)
        Me.optMiddleHorizAlign.TabIndex = 24
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(43, 453)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(123, 13)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Horizontal Alignment"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(104, 232)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Mask Color"
        '
        'optScreenShot
        '
        Me.optScreenShot.Location = New System.Drawing.Point(172, 113)
        Me.optScreenShot.Name = "optScreenShot"
        Me.optScreenShot.Size = New System.Drawing.Size(255, 90)
        Me.optScreenShot.TabIndex = 32
        '
        'optMiddleBackgroundImg
        '
        Me.optMiddleBackgroundImg.Location = New System.Drawing.Point(172, 19)
        Me.optMiddleBackgroundImg.Name = "optMiddleBackgroundImg"
        Me.optMiddleBackgroundImg.Size = New System.Drawing.Size(255, 88)
        Me.optMiddleBackgroundImg.TabIndex = 30
        '
        'optMiddleTextOrImage
        '
        Me.optMiddleTextOrImage.Location = New System.Drawing.Point(81, 258)
        Me.optMiddleTextOrImage.Name = "optMiddleTextOrImage"
        Me.optMiddleTextOrImage.Size = New System.Drawing.Size(412, 181)
        Me.optMiddleTextOrImage.TabIndex = 29
        '
        'optMaskColor
        '
        Me.optMaskColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optMaskColor.Location = New System.Drawing.Point(180, 225)
        Me.optMaskColor.Name = "optMaskColor"
        Me.optMaskColor.Size = New System.Drawing.Size(20, 20)
        Me.optMaskColor.TabIndex = 22
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.optBottomTextOrImage)
        Me.TabPage4.Controls.Add(Me.optBottomMargin)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.optBottomVertAlign)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.optBottomHorizAlign)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.optBottomSize)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.Label20)
        Me.TabPage4.Controls.Add(Me.optBottomBackCol)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(536, 553)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Bottom Section"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'optBottomTextOrImage
        '
        Me.optBottomTextOrImage.Location = New System.Drawing.Point(51, 72)
        Me.optBottomTextOrImage.Name = "optBottomTextOrImage"
        Me.optBottomTextOrImage.Size = New System.Drawing.Size(412, 181)
        Me.optBottomTextOrImage.TabIndex = 29
        '
        'optBottomMargin
        '
        Me.optBottomMargin.Location = New System.Drawing.Point(144, 328)
        Me.optBottomMargin.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.optBottomMargin.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.optBottomMargin.Name = "optBottomMargin"
        Me.optBottomMargin.Size = New System.Drawing.Size(51, 20)
        Me.optBottomMargin.TabIndex = 28
        Me.optBottomMargin.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(48, 330)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 13)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "Margin/Border"
        '
        'optBottomVertAlign
        '
        Me.optBottomVertAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.optBottomVertAlign.FormattingEnabled = True
        Me.optBottomVertAlign.Items.AddRange(New Object() {"Top", "Center", "Bottom"})
        Me.optBottomVertAlign.Location = New System.Drawing.Point(145, 296)
        Me.optBottomVertAlign.Name = "optBottomVertAlign"
        Me.optBottomVertAlign.Size = New System.Drawing.Size(102, 21)
        Me.optBottomVertAlign.TabIndex = 26
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(27, 299)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(109, 13)
        Me.Label17.TabIndex = 25
        Me.Label17.Text = "Vertical Alignment"
        '
        'optBottomHorizAlign
        '
        Me.optBottomHorizAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.optBottomHorizAlign.FormattingEnabled = True
        Me.optBottomHorizAlign.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.optBottomHorizAlign.Location = New System.Drawing.Point(144, 259)
        Me.optBottomHorizAlign.Name = "optBottomHorizAlign"
        Me.optBottomHorizAlign.Size = New System.Drawing.Size(102, 21)
        Me.optBottomHorizAlign.TabIndex = 24
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(13, 267)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(123, 13)
        Me.Label18.TabIndex = 23
        Me.Label18.Text = "Horizontal Alignment"
        '
        'optBottomSize
        '
        Me.optBottomSize.Location = New System.Drawing.Point(145, 18)
        Me.optBottomSize.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.optBottomSize.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.optBottomSize.Name = "optBottomSize"
        Me.optBottomSize.Size = New System.Drawing.Size(59, 20)
        Me.optBottomSize.TabIndex = 21
        Me.optBottomSize.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(57, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(79, 13)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "Bottom Color"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(41, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(95, 13)
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "Bottom Size (%)"
        '
        'optBottomBackCol
        '
        Me.optBottomBackCol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optBottomBackCol.Location = New System.Drawing.Point(145, 46)
        Me.optBottomBackCol.Name = "optBottomBackCol"
        Me.optBottomBackCol.Size = New System.Drawing.Size(20, 20)
        Me.optBottomBackCol.TabIndex = 22
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.optSideDarkness)
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Controls.Add(Me.optSideAlignment)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.optSideThickness)
        Me.TabPage5.Controls.Add(Me.Label25)
        Me.TabPage5.Controls.Add(Me.optSideTextOrImage)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(536, 553)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Box Side"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'optSideDarkness
        '
        Me.optSideDarkness.Location = New System.Drawing.Point(145, 45)
        Me.optSideDarkness.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.optSideDarkness.Name = "optSideDarkness"
        Me.optSideDarkness.Size = New System.Drawing.Size(59, 20)
        Me.optSideDarkness.TabIndex = 31
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(42, 47)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(89, 13)
        Me.Label24.TabIndex = 30
        Me.Label24.Text = "Side Darkness"
        '
        'optSideAlignment
        '
        Me.optSideAlignment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.optSideAlignment.FormattingEnabled = True
        Me.optSideAlignment.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.optSideAlignment.Location = New System.Drawing.Point(144, 259)
        Me.optSideAlignment.Name = "optSideAlignment"
        Me.optSideAlignment.Size = New System.Drawing.Size(102, 21)
        Me.optSideAlignment.TabIndex = 24
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(74, 262)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(62, 13)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "Alignment"
        '
        'optSideThickness
        '
        Me.optSideThickness.Location = New System.Drawing.Point(145, 18)
        Me.optSideThickness.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.optSideThickness.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.optSideThickness.Name = "optSideThickness"
        Me.optSideThickness.Size = New System.Drawing.Size(59, 20)
        Me.optSideThickness.TabIndex = 21
        Me.optSideThickness.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(41, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 13)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "Box Thickness"
        '
        'optSideTextOrImage
        '
        Me.optSideTextOrImage.Location = New System.Drawing.Point(51, 72)
        Me.optSideTextOrImage.Name = "optSideTextOrImage"
        Me.optSideTextOrImage.Size = New System.Drawing.Size(412, 181)
        Me.optSideTextOrImage.TabIndex = 29
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(12, 606)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(56, 27)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(74, 606)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(58, 27)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmBoxOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(565, 641)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBoxOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Full Edit"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optImgHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optImgWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.optTopLogoMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optTopSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.optMiddleMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.optBottomMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBottomSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.optSideDarkness, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSideThickness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents optBackgroundCol As SoftwareBox.ctlColorPicker
    Friend WithEvents optImgHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents optImgWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents optShrinkRight As System.Windows.Forms.RadioButton
    Friend WithEvents optShrinkLeft As System.Windows.Forms.RadioButton
    Friend WithEvents optTopSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents optTopBackgroundCol As SoftwareBox.ctlColorPicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents optTopLogoVertAlign As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents optTopLogoHorizAlign As System.Windows.Forms.ComboBox
    Friend WithEvents optTopLogoMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents optTopTextOrImage As SoftwareBox.ctlTextOrImage
    Friend WithEvents optMiddleTextOrImage As SoftwareBox.ctlTextOrImage
    Friend WithEvents optMiddleMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents optMiddleVertAlign As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents optMiddleHorizAlign As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents optMaskColor As SoftwareBox.ctlColorPicker
    Friend WithEvents optScreenShot As SoftwareBox.ctlImageSelector
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents optMiddleBackgroundImg As SoftwareBox.ctlImageSelector
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optApplyMaskToBackground As System.Windows.Forms.CheckBox
    Friend WithEvents optApplyColorMaskToScreenshot As System.Windows.Forms.CheckBox
    Friend WithEvents optBottomTextOrImage As SoftwareBox.ctlTextOrImage
    Friend WithEvents optBottomMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents optBottomVertAlign As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents optBottomHorizAlign As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents optBottomSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents optBottomBackCol As SoftwareBox.ctlColorPicker
    Friend WithEvents optSideTextOrImage As SoftwareBox.ctlTextOrImage
    Friend WithEvents optSideAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents optSideThickness As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents optSideDarkness As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class

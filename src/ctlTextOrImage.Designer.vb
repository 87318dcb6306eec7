<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlTextOrImage
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CheckBoxUnderline = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBold = New System.Windows.Forms.CheckBox()
        Me.CheckBoxItalic = New System.Windows.Forms.CheckBox()
        Me.ComboBoxFont = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxLogoText = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CtlColorPicker1 = New SoftwareBox.ctlColorPicker()
        Me.CtlImageSelector1 = New SoftwareBox.ctlImageSelector()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.CtlImageSelector1)
        Me.Panel1.Location = New System.Drawing.Point(0, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(412, 144)
        Me.Panel1.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(44, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Image"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CheckBoxUnderline)
        Me.Panel2.Controls.Add(Me.CheckBoxBold)
        Me.Panel2.Controls.Add(Me.CheckBoxItalic)
        Me.Panel2.Controls.Add(Me.ComboBoxFont)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.CtlColorPicker1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TextBoxLogoText)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(0, 187)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(412, 142)
        Me.Panel2.TabIndex = 4
        '
        'CheckBoxUnderline
        '
        Me.CheckBoxUnderline.AutoSize = True
        Me.CheckBoxUnderline.Location = New System.Drawing.Point(341, 81)
        Me.CheckBoxUnderline.Name = "CheckBoxUnderline"
        Me.CheckBoxUnderline.Size = New System.Drawing.Size(71, 17)
        Me.CheckBoxUnderline.TabIndex = 14
        Me.CheckBoxUnderline.Text = "Underline"
        Me.CheckBoxUnderline.UseVisualStyleBackColor = True
        '
        'CheckBoxBold
        '
        Me.CheckBoxBold.AutoSize = True
        Me.CheckBoxBold.Location = New System.Drawing.Point(238, 81)
        Me.CheckBoxBold.Name = "CheckBoxBold"
        Me.CheckBoxBold.Size = New System.Drawing.Size(47, 17)
        Me.CheckBoxBold.TabIndex = 13
        Me.CheckBoxBold.Text = "Bold"
        Me.CheckBoxBold.UseVisualStyleBackColor = True
        '
        'CheckBoxItalic
        '
        Me.CheckBoxItalic.AutoSize = True
        Me.CheckBoxItalic.Location = New System.Drawing.Point(291, 81)
        Me.CheckBoxItalic.Name = "CheckBoxItalic"
        Me.CheckBoxItalic.Size = New System.Drawing.Size(48, 17)
        Me.CheckBoxItalic.TabIndex = 12
        Me.CheckBoxItalic.Text = "Italic"
        Me.CheckBoxItalic.UseVisualStyleBackColor = True
        '
        'ComboBoxFont
        '
        Me.ComboBoxFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFont.FormattingEnabled = True
        Me.ComboBoxFont.Location = New System.Drawing.Point(90, 77)
        Me.ComboBoxFont.Name = "ComboBoxFont"
        Me.ComboBoxFont.Size = New System.Drawing.Size(142, 21)
        Me.ComboBoxFont.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(50, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Font"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(20, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Font Color"
        '
        'TextBoxLogoText
        '
        Me.TextBoxLogoText.Location = New System.Drawing.Point(91, 3)
        Me.TextBoxLogoText.Multiline = True
        Me.TextBoxLogoText.Name = "TextBoxLogoText"
        Me.TextBoxLogoText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxLogoText.Size = New System.Drawing.Size(318, 68)
        Me.TextBoxLogoText.TabIndex = 6
        Me.TextBoxLogoText.WordWrap = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(53, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Text"
        '
        'ComboBoxType
        '
        Me.ComboBoxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxType.FormattingEnabled = True
        Me.ComboBoxType.Items.AddRange(New Object() {"Text", "Image"})
        Me.ComboBoxType.Location = New System.Drawing.Point(91, 10)
        Me.ComboBoxType.Name = "ComboBoxType"
        Me.ComboBoxType.Size = New System.Drawing.Size(110, 21)
        Me.ComboBoxType.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(18, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Logo Type"
        '
        'CtlColorPicker1
        '
        Me.CtlColorPicker1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlColorPicker1.Location = New System.Drawing.Point(91, 109)
        Me.CtlColorPicker1.Name = "CtlColorPicker1"
        Me.CtlColorPicker1.Size = New System.Drawing.Size(20, 20)
        Me.CtlColorPicker1.TabIndex = 8
        '
        'CtlImageSelector1
        '
        Me.CtlImageSelector1.Location = New System.Drawing.Point(91, 19)
        Me.CtlImageSelector1.Name = "CtlImageSelector1"
        Me.CtlImageSelector1.Size = New System.Drawing.Size(210, 98)
        Me.CtlImageSelector1.TabIndex = 3
        '
        'ctlTextOrImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ComboBoxType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ctlTextOrImage"
        Me.Size = New System.Drawing.Size(412, 362)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CtlImageSelector1 As SoftwareBox.ctlImageSelector
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CtlColorPicker1 As SoftwareBox.ctlColorPicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLogoText As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFont As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxUnderline As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBold As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxItalic As System.Windows.Forms.CheckBox

End Class

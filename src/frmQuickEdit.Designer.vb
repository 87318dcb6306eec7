<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuickEdit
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.optFrontTitleText = New System.Windows.Forms.TextBox()
        Me.optMiddleImageText = New System.Windows.Forms.TextBox()
        Me.optBottomTitleText = New System.Windows.Forms.TextBox()
        Me.optSideTitleText = New System.Windows.Forms.TextBox()
        Me.optScreenShot = New SoftwareBox.ctlImageSelector()
        Me.optMaskColor = New SoftwareBox.ctlColorPicker()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Front Title"
        '
        'optFrontTitleText
        '
        Me.optFrontTitleText.Location = New System.Drawing.Point(110, 12)
        Me.optFrontTitleText.Multiline = True
        Me.optFrontTitleText.Name = "optFrontTitleText"
        Me.optFrontTitleText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.optFrontTitleText.Size = New System.Drawing.Size(330, 40)
        Me.optFrontTitleText.TabIndex = 1
        Me.optFrontTitleText.WordWrap = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(12, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Features"
        '
        'optMiddleImageText
        '
        Me.optMiddleImageText.Location = New System.Drawing.Point(110, 58)
        Me.optMiddleImageText.Multiline = True
        Me.optMiddleImageText.Name = "optMiddleImageText"
        Me.optMiddleImageText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.optMiddleImageText.Size = New System.Drawing.Size(330, 80)
        Me.optMiddleImageText.TabIndex = 3
        Me.optMiddleImageText.WordWrap = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(12, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Bottom Text"
        '
        'optBottomTitleText
        '
        Me.optBottomTitleText.Location = New System.Drawing.Point(110, 144)
        Me.optBottomTitleText.Multiline = True
        Me.optBottomTitleText.Name = "optBottomTitleText"
        Me.optBottomTitleText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.optBottomTitleText.Size = New System.Drawing.Size(330, 40)
        Me.optBottomTitleText.TabIndex = 5
        Me.optBottomTitleText.WordWrap = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(12, 193)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Side Title"
        '
        'optSideTitleText
        '
        Me.optSideTitleText.Location = New System.Drawing.Point(110, 190)
        Me.optSideTitleText.Multiline = True
        Me.optSideTitleText.Name = "optSideTitleText"
        Me.optSideTitleText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.optSideTitleText.Size = New System.Drawing.Size(330, 40)
        Me.optSideTitleText.TabIndex = 7
        Me.optSideTitleText.WordWrap = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(12, 239)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Screenshot"
        '
        'optScreenShot
        '
        Me.optScreenShot.Location = New System.Drawing.Point(110, 236)
        Me.optScreenShot.Name = "optScreenShot"
        Me.optScreenShot.Size = New System.Drawing.Size(255, 88)
        Me.optScreenShot.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(12, 336)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Mask Color"
        '
        'optMaskColor
        '
        Me.optMaskColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optMaskColor.Location = New System.Drawing.Point(110, 332)
        Me.optMaskColor.Name = "optMaskColor"
        Me.optMaskColor.Size = New System.Drawing.Size(20, 20)
        Me.optMaskColor.TabIndex = 11
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(12, 366)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(56, 27)
        Me.cmdOK.TabIndex = 12
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(74, 366)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(58, 27)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmQuickEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(452, 405)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.optMaskColor)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.optScreenShot)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.optSideTitleText)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.optBottomTitleText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.optMiddleImageText)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.optFrontTitleText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQuickEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quick Edit"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents optFrontTitleText As System.Windows.Forms.TextBox
    Friend WithEvents optMiddleImageText As System.Windows.Forms.TextBox
    Friend WithEvents optBottomTitleText As System.Windows.Forms.TextBox
    Friend WithEvents optSideTitleText As System.Windows.Forms.TextBox
    Friend WithEvents optScreenShot As SoftwareBox.ctlImageSelector
    Friend WithEvents optMaskColor As SoftwareBox.ctlColorPicker
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

End Class

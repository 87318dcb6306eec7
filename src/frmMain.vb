''' <summary>
''' Shows a generated box image in the main window, keeps it centred in the area between the toolbar
''' and the status strip, and passes menu and toolbar actions to other forms. On load it sets
''' product titles and compares a stored setting with RegCode. If they differ it shows the register
''' button and the About dialog. It then loads InitialBox.jpg into the shared FinalImage and
''' displays it. Edit dialogs are opened with Cancelled set to True, and frmImageGenerator is shown
''' only when a dialog clears that flag. RefreshBoxImage reads the shared FinalImage and
''' BackgroundColor, so both must be set before it runs.
''' </summary>
Public Class frmMain

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Virtual 3D Software Box"
        'Set the edition
        AboutToolStripMenuItem.Text = "About Virtual 3D Software Box"
        UsingToolStripMenuItem.Text = "Using Virtual 3D Software Box"
        frmAbout.Text = "About Virtual 3D Software Box"
        frmAbout.Label1.Text = "Virtual 3D Software Box V1.0"
        frmRegistered.Label2.Text = Replace(frmRegistered.Label2.Text, "<product>", "Virtual 3D Software Box")
        ' Both sides are lower-cased so case is ignored, and a missing setting reads as the
        ' supplied default.
        If GetSetting("softbox", "rg", "cd", "").ToLower <> RegCode.ToString.ToLower Then
            ToolStripRegister.Visible = True
            frmAbout.UpdateForm()
            frmAbout.ShowDialog()
        End If
        SetDefaults()
        FinalImage = CType(ImageFromFile(AppPath() & "InitialBox.jpg"), Bitmap)
        RefreshBoxImage()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Both branches show About. Because the setting is read again after the dialog closes, a
        ' user who registers inside it goes straight on to the image generator.
        If GetSetting("softbox", "rg", "cd", "").ToLower = RegCode.ToString.ToLower Then
            frmAbout.UpdateForm()
            frmAbout.ShowDialog()
        Else
            frmAbout.UpdateForm()
            frmAbout.ShowDialog()
            If GetSetting("softbox", "rg", "cd", "").ToLower = RegCode.ToString.ToLower Then
                frmImageGenerator.ShowDialog()
            End If
        End If
    End Sub

    Private Sub UsingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsingToolStripMenuItem.Click
        Dim HelpFile As String
        HelpFile = AppDomain.CurrentDomain.BaseDirectory
        ' The separator is added only when BaseDirectory does not already end in a backslash.
        If strRight(HelpFile, 1) <> "\" Then
            HelpFile &= "\"
        End If
        HelpFile &= "help\help.htm"
        ' Process.Start opens the .htm file with the shell's default handler.
        System.Diagnostics.Process.Start(HelpFile)
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        PictureBox1.Left = CInt((ClientRectangle.Width - PictureBox1.Width) / 2)
        ' The free height is the client height minus the menu, tool and status strips, and half of
        ' what the picture leaves is added below ToolStrip1. For example, client 600, strips
        ' 24+25+22 and picture 400 give (600-71-400)/2 = 64.5, which CInt rounds to 64.
        PictureBox1.Top = CInt(ToolStrip1.Bottom + ((ClientRectangle.Height - MenuStrip1.Height - ToolStrip1.Height - StatusStrip1.Height) - PictureBox1.Height) / 2)
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveImage()
    End Sub

    Private Sub SaveImage()
        ' Reset clears any file name left from an earlier save, so a cancelled dialog leaves
        ' FileName empty and nothing is written.
        SaveFileDialog1.Reset()
        SaveFileDialog1.CheckFileExists = False
        SaveFileDialog1.Filter = "JPG/JPEG|*.jpg;*.jpeg|PNG|*.png"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.Title = "Save as. . ."
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
        SaveFileDialog1.ShowDialog()
        If SaveFileDialog1.FileName <> "" Then
            Dim fname As String
            fname = SaveFileDialog1.FileName
            'save according to the selected filetype
            If strRight(fname.ToLower, 4) = ".jpg" Or strRight(fname.ToLower, 5) = ".jpeg" Then
                Dim info As System.Drawing.Imaging.ImageCodecInfo
                info = GetEncoder(Drawing.Imaging.ImageFormat.Jpeg)
                'quality
                Dim myEncoder As Drawing.Imaging.Encoder
                myEncoder = Drawing.Imaging.Encoder.Quality
                Dim myEncoderParameters As New Drawing.Imaging.EncoderParameters(1)
                ' Quality 100 is passed as a Long to match the EncoderParameter overload used.
                Dim myEncoderParameter As New Drawing.Imaging.EncoderParameter(myEncoder, 100L)
                myEncoderParameters.Param(0) = myEncoderParameter
                'save it
                PictureBox1.Image.Save(fname, info, myEncoderParameters)
            ElseIf strRight(fname.ToLower, 4) = ".bmp" Then
                PictureBox1.Image.Save(fname, System.Drawing.Imaging.ImageFormat.Bmp)
            ElseIf strRight(fname.ToLower, 4) = ".gif" Then
                PictureBox1.Image.Save(fname, System.Drawing.Imaging.ImageFormat.Gif)
            ElseIf strRight(fname.ToLower, 4) = ".png" Then
                PictureBox1.Image.Save(fname, System.Drawing.Imaging.ImageFormat.Png)
            End If
        End If
    End Sub

    Private Sub ToolStripEditBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripEditBox.Click
        'show full edit
        frmBoxOptions.SetUp()
        ' Setting Cancelled before showing the dialog means that closing without confirming leaves
        ' it True.
        frmBoxOptions.Cancelled = True
        frmBoxOptions.ShowDialog()
        If frmBoxOptions.Cancelled = False Then
            'settings have been changed: update everything
            frmImageGenerator.ShowDialog()
        End If
    End Sub

    Public Sub RefreshBoxImage()
        BackColor = BackgroundColor
        PictureBox1.Image = FinalImage
        PictureBox1.Width = FinalImage.Width
        PictureBox1.Height = FinalImage.Height
        ' This uses the same centring formula as Resize, but takes the image's own width, since
        ' the box has just been resized to it.
        PictureBox1.Left = CInt((ClientRectangle.Width - FinalImage.Width) / 2)
        PictureBox1.Top = CInt(ToolStrip1.Bottom + ((ClientRectangle.Height - MenuStrip1.Height - ToolStrip1.Height - StatusStrip1.Height) - PictureBox1.Height) / 2)
    End Sub

    Private Sub ToolStripQedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripQedit.Click
        frmQuickEdit.SetUp()
        frmQuickEdit.Cancelled = True
        frmQuickEdit.ShowDialog()
        If frmQuickEdit.Cancelled = False Then
            frmImageGenerator.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripRegister.Click
        'display the registration details
        frmAbout.UpdateForm()
        frmAbout.ShowDialog()
        ' The setting is read again after the dialog closes, so registering inside About opens the
        ' generator at once.
        If GetSetting("softbox", "rg", "cd", "").ToLower = RegCode.ToString.ToLower Then
            frmImageGenerator.ShowDialog()
        End If
    End Sub
End Class

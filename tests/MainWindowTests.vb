''' <summary>
''' Starts the program and checks the main window's first state and how it saves the box picture.
''' Each test passes the Save dialog's answer through the Ui queue.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub Start_AfterTryShowsTheInitialPictureAndThePurchaseButton()
        RunUi(Sub()
                  Dim main = StartProgram()
                  ' After Try, the window shows a 300x400 picture and the Purchase button, and no
                  ' key is stored.
                  Assert.Equal(New Size(300, 400), main.PictureBox1.Image.Size)
                  Assert.True(main.ToolStripRegister.Visible)
                  Assert.True(NoKeyStored())
                  main.Close()
              End Sub)
    End Sub

    <Fact>
    Public Sub SaveImage_WritesJpegOrPngByTheNameOfTheFile()
        Dim folder = NewFolder()
        RunUi(Sub()
                  Dim main = StartProgram()
                  ' The same Save dialog is answered once for each name. The format follows the
                  ' file's extension.
                  For Each name In {"box.jpg", "box.png"}
                      Answer(OnTitle("Save as. . .", Sub(f) FillFileDialog(f, IO.Path.Combine(folder, name))))
                      main.ToolStripSave.PerformClick()
                  Next
                  Dim jpeg = IO.File.ReadAllBytes(IO.Path.Combine(folder, "box.jpg"))
                  ' A JPEG file starts with FF D8, and a PNG file starts with 89 'P' 'N' 'G'.
                  Assert.Equal(New Byte() {&HFF, &HD8}, jpeg.Take(2).ToArray())
                  Dim png = IO.File.ReadAllBytes(IO.Path.Combine(folder, "box.png"))
                  Assert.Equal(New Byte() {&H89, &H50, &H4E, &H47}, png.Take(4).ToArray())
                  Using saved As New Bitmap(IO.Path.Combine(folder, "box.png"))
                      Assert.Equal(main.PictureBox1.Image.Size, saved.Size)
                      ' PNG is lossless, so the centre pixel (150,200) of the 300x400 box must
                      ' match exactly.
                      Assert.Equal(CType(main.PictureBox1.Image, Bitmap).GetPixel(150, 200), saved.GetPixel(150, 200))
                  End Using
                  main.Close()
              End Sub)
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub SaveImage_CancelledDialogWritesNothing()
        Dim folder = NewFolder()
        RunUi(Sub()
                  Dim main = StartProgram()
                  Answer(OnTitle("Save as. . .", Sub(f) FillFileDialog(f, IO.Path.Combine(folder, "box.png"), cancel:=True)))
                  main.ToolStripSave.PerformClick()
                  main.Close()
              End Sub)
        ' Cancelling the dialog must leave the folder empty.
        Assert.Empty(IO.Directory.GetFiles(folder))
        IO.Directory.Delete(folder, True)
    End Sub

End Class

Public Class ctlImageSelector
    Private zImage As Bitmap 'The picture held; Nothing when there is none.

    Public ReadOnly Property Image() As Bitmap
        Get
            Return zImage
        End Get
    End Property

    Public Sub SetImage(ByVal xImage As Bitmap)
        zImage = xImage
        PictureBox1.Image = xImage
    End Sub

    Public Function HasImage() As Boolean
        Return Not (zImage Is Nothing)
    End Function

    Public Sub SetFileName(ByVal xFileName As String)
        LabelFileName.Text = xFileName
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        OpenFileDialog1.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Read as the program reads its other pictures, so the file stays unlocked.
            SetImage(CType(ImageFromFile(OpenFileDialog1.FileName), Bitmap))
            SetFileName(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        ' With no picture the box is built without this part.
        SetImage(Nothing)
        SetFileName("")
    End Sub
End Class

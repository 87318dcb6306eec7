''' <summary>
''' Edits a set of stored settings in a dialog: SetUp copies them into the controls, and OK writes
''' every control back and clears Cancelled before closing, while Cancel closes without writing
''' anything.
''' </summary>
Public Class frmQuickEdit

    Public Cancelled As Boolean

    ''' <summary>
    ''' Copies the stored settings into the controls and must run before the form is shown.
    ''' </summary>
    Public Sub SetUp()
        optFrontTitleText.Text = FrontTitleText
        optMiddleImageText.Text = MiddleImageText
        optBottomTitleText.Text = BottomTitleText
        optSideTitleText.Text = SideTitleText
        optScreenShot.SetImage(ScreenShot)
        optMaskColor.SetColor(MiddleMaskColor)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        FrontTitleText = optFrontTitleText.Text
        MiddleImageText = optMiddleImageText.Text
        BottomTitleText = optBottomTitleText.Text
        SideTitleText = optSideTitleText.Text
        ' Image is Nothing after the picture was removed, so the stored ScreenShot then becomes
        ' Nothing as well.
        ScreenShot = optScreenShot.Image
        MiddleMaskColor = optMaskColor.SelectedColor()
        Me.Cancelled = False

        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class

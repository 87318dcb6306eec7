Public Class ctlColorPicker
    Private zColor As Color 'The colour held, shown as the swatch.

    Public Function SelectedColor() As System.Drawing.Color
        Return zColor
    End Function
    Public Sub SetColor(ByVal xColor As System.Drawing.Color)
        zColor = xColor
        Me.BackColor = xColor
    End Sub

    Private Sub ctlColorPicker_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ' The dialog opens on the colour held; Cancel leaves it unchanged.
        ColorDialog1.Color = zColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            SetColor(ColorDialog1.Color)
        End If
    End Sub
End Class

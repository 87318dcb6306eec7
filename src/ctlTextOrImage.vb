Imports System.Drawing.Text


Public Class ctlTextOrImage
    Private Initialised As Boolean
    Private zFontName As String 'Stores the font Name until the choices have been loaded.

    Public Function GetImageType() As String
        Return ComboBoxType.Text
    End Function
    Public Sub SetImageType(ByVal xType As String)
        ' Selecting the item raises SelectedIndexChanged, which calls back here once. The second
        ' assignment leaves the index unchanged and ends there.
        ComboBoxType.Text = xType
        ' Any value other than "Text" shows the image panel.
        If xType = "Text" Then
            Panel1.Visible = False
            Panel2.Visible = True
        Else
            Panel1.Visible = True
            Panel2.Visible = False
        End If
    End Sub

    Public Function GetText() As String
        Return TextBoxLogoText.Text
    End Function
    Public Sub SetText(ByVal xText As String)
        TextBoxLogoText.Text = xText
    End Sub

    Public Function GetFontName() As String
        'Fetches the name of the font used
        If ComboBoxFont.Text.Trim = "" Then
            ' The list is empty until the fonts are loaded, so the stored name is returned
            ' instead, which may still be Nothing.
            Return zFontName
        Else
            Return ComboBoxFont.Text
        End If
    End Function
    Public Sub SetFontName(ByVal xFontName As String)
        'Set the name of the font used
        'The process is via a Combobox so you need to handle two circumstances
        '1) The user sets this before the options were loaded. If the combobox is empty, then I can't change the text since it would break the variable.
        '2) The user sets this after the control has been launched.

        'Loop through the choice of fonts and find one that matches this one
        For i As Integer = 0 To ComboBoxFont.Items.Count - 1
            ' Matches without regard to case, but shows the installed family's own casing. The
            ' loop does not stop, so the last match wins.
            If ComboBoxFont.Items(i).ToString.ToLower = xFontName.ToLower Then
                ComboBoxFont.Text = ComboBoxFont.Items(i).ToString
            End If
        Next

        ' Stored even when no item matched, so a later LoadFontsIntoDropdown can still preselect
        ' it.
        zFontName = xFontName
    End Sub

    Public Function GetIsBold() As Boolean
        'Fetches the Bold setting
        Return CheckBoxBold.Checked
    End Function
    Public Sub SetIsBold(ByVal xIsBold As Boolean)
        CheckBoxBold.Checked = xIsBold
    End Sub

    Public Function GetIsItalic() As Boolean
        'Fetches the Italic setting
        Return CheckBoxItalic.Checked
    End Function
    Public Sub SetIsItalic(ByVal xIsItalic As Boolean)
        CheckBoxItalic.Checked = xIsItalic
    End Sub

    Public Function GetIsUnderline() As Boolean
        'Fetches the Underline setting
        Return CheckBoxUnderline.Checked
    End Function
    Public Sub SetIsUnderline(ByVal xIsUnderline As Boolean)
        CheckBoxUnderline.Checked = xIsUnderline
    End Sub

    Public Function GetFontColor() As System.Drawing.Color
        'Fetches the font color
        Return CtlColorPicker1.SelectedColor()
    End Function
    Public Sub SetFontColor(ByRef xColor As System.Drawing.Color)
        'Sets the font color
        CtlColorPicker1.SetColor(xColor)
    End Sub

    Public Function GetImage() As Drawing.Bitmap
        'Fetches the image bitmap
        Return CtlImageSelector1.Image
    End Function
    Public Sub SetImage(ByRef xImage As Drawing.Bitmap)
        'Sets the image bitmap
        CtlImageSelector1.SetImage(xImage)
    End Sub


    Private Sub ctlTextOrImage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Initialised Then
            Panel1.Left = 0
            Panel2.Left = 0
            ' Both panels share one spot, so whichever is visible fills the same area.
            Panel2.Top = Panel1.Top

            LoadFontsIntoDropdown()

            Initialised = True
        End If
    End Sub

    Private Sub ctlTextOrImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Locks the control to Panel1's bounds, e.g. 412 wide and 37 + 144 = 181 high.
        Me.Width = Me.Panel1.Width
        Me.Height = Me.Panel1.Top + Me.Panel1.Height
    End Sub

    Private Sub ComboBoxType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxType.SelectedIndexChanged
        SetImageType(ComboBoxType.Text)
    End Sub

    Public Sub LoadFontsIntoDropdown()

        Dim FontsCol As InstalledFontCollection
        Dim afontFamilies() As FontFamily

        FontsCol = New InstalledFontCollection
        afontFamilies = FontsCol.Families
        ' Clearing the text first lets the check after the loop tell whether any family matched.
        ComboBoxFont.Text = ""
        ComboBoxFont.Items.Clear()
        Dim InstalledFamily As FontFamily
        For Each InstalledFamily In afontFamilies
            ComboBoxFont.Items.Add(InstalledFamily.Name) 'add the fonts to the dropdown
            ' Keeps the loop going while zFontName is still Nothing, as before SetFontName is
            ' called; no family is then preselected for that entry.
            On Error Resume Next
            If InstalledFamily.Name.ToLower = zFontName.ToLower Then ComboBoxFont.Text = InstalledFamily.Name
        Next
        FontsCol.Dispose()

        ' Falls back to the first installed family when the stored name matched none or was never
        ' set.
        If ComboBoxFont.Text = "" Then ComboBoxFont.Text = ComboBoxFont.Items(0).ToString

    End Sub

    Private Sub ApplyFont()
        'Creates the new font and sets it to the logo text box.
        Dim xStyle As FontStyle = FontStyle.Regular
        If GetIsBold() = True Then
            xStyle = xStyle Or FontStyle.Bold
        End If
        If GetIsItalic() = True Then
            xStyle = xStyle Or FontStyle.Italic
        End If
        If GetIsUnderline() = True Then
            xStyle = xStyle Or FontStyle.Underline
        End If

        ' Keeps the current size; only the family and style change.
        Dim xFont As New Font(GetFontName(), TextBoxLogoText.Font.Size, xStyle)

        TextBoxLogoText.Font = xFont

    End Sub

    Private Sub ComboBoxFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFont.SelectedIndexChanged
        ApplyFont()
    End Sub

    Private Sub CheckBoxBold_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxBold.CheckedChanged
        ApplyFont()
    End Sub

    Private Sub CheckBoxItalic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxItalic.CheckedChanged
        ApplyFont()
    End Sub

    Private Sub CheckBoxUnderline_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUnderline.CheckedChanged
        ApplyFont()
    End Sub

    Public Function HasImage() As Boolean
        Return CtlImageSelector1.HasImage
    End Function
End Class

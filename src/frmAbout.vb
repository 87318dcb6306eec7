''' <summary>
''' About and registration dialog: a typed key is compared with RegCode, ignoring case and
''' surrounding spaces, and a match is stored in the user settings under softbox/rg/cd. Pressing
''' Enter or OK routes through CheckCode, which on a match also hides frmMain's register item and
''' shows frmRegistered. Cancel and every form close run CheckB4Close, which saves a matching key
''' silently. UpdateForm reads the stored key and, when it matches, hides the trial and key-entry
''' controls and shrinks the form.
''' </summary>
Public Class frmAbout

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://www.alneto.com/")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        Process.Start("https://sites.fastspring.com/alneto/instant/virtual3dsoftwarebox")

    End Sub
    Private Sub CheckCode()

        ' Blank or whitespace-only input is ignored, with no error message.
        If Not TextBox1.Text.Trim = "" Then


            ' For example, " ABC " matches a RegCode of "abc".
            If TextBox1.Text.Trim.ToLower = RegCode.ToString.ToLower Then

                SaveSetting("softbox", "rg", "cd", RegCode)
                frmMain.ToolStripRegister.Visible = False
                frmRegistered.ShowDialog()
                ' UpdateForm empties TextBox1, so the FormClosing check run by Close finds no
                ' match and saves nothing twice.
                Call UpdateForm()
                Me.Close()

            Else

                MsgBox("Incorrect License Key", MsgBoxStyle.Critical, "Error")
                TextBox1.Select()

            End If

        End If

    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        If TextBox1.Visible = False Or TextBox1.Text = "" Then

            Me.Close()

        End If

        Call CheckCode()

    End Sub

    Public Sub UpdateForm()

        TextBox1.Text = ""

        If GetSetting("softbox", "rg", "cd", "").ToLower = RegCode.ToString.ToLower Then


            LabelTrial1.Visible = False
            LinkLabel2.Visible = False
            Label3.Visible = False
            TextBox1.Visible = False
            ' Places Panel3 50 pixels under Panel1 and Panel4 directly beneath Panel3, closing the
            ' gap left by the hidden controls.
            Panel3.Top = Panel1.Top + Panel1.Height + 50
            Panel4.Top = Panel1.Top + Panel1.Height + 50 + Panel3.Height
            cmdCancel.Visible = False

            ' Window height minus client height gives the border and title size; adding Panel4's
            ' bottom edge makes the form end exactly at Panel4.
            Me.Height = Me.Height - Me.ClientRectangle.Height + Panel4.Top + Panel4.Height

        End If


    End Sub


    Private Sub frmAbout_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        TextBox1.Select()


    End Sub

    Private Sub frmAbout_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Lets a correct key be kept even when the form is closed without pressing OK.
        Call CheckB4Close()

    End Sub

    Private Sub CheckB4Close()
        If TextBox1.Text.Trim.ToLower = RegCode.ToString.ToLower Then

            SaveSetting("softbox", "rg", "cd", RegCode)
        End If
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Call CheckB4Close()

        Me.Close()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        If e.KeyCode = Keys.Enter Then


            CheckCode()


        End If

    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class

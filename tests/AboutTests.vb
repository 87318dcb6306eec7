Public Class AboutTests

    ''' <summary>Opens the About dialog as the Purchase button does and types a key into it.</summary>
    Private Sub TypeKey(ByVal key As String, ByVal ParamArray after() As Func(Of Form, Boolean))
        Dim about = Forms.frmAbout
        Answer(OnForm(about, Sub()
                                 about.TextBox1.Text = key
                                 Click(about.cmdOK)
                             End Sub))
        Answer(after)
        Answer(OnForm(about, Sub() Click(about.cmdCancel)))
        about.UpdateForm()
        about.ShowDialog()
    End Sub

    <Fact>
    Public Sub WrongKey_ShowsIncorrectLicenseKeyAndStoresNothing()
        Dim message As String = Nothing
        RunUi(Sub() TypeKey("not-the-key", OnTitle("Error", Sub(f)
                                                                message = MessageText(f)
                                                                Click(ButtonText(f, "OK"))
                                                            End Sub)))
        Assert.Equal("Incorrect License Key", message)
        Assert.True(NoKeyStored())
    End Sub

    <Fact>
    Public Sub BlankKey_IsIgnoredWithNoMessage()
        ' An "Error" message box here would go unanswered and fail the test.
        RunUi(Sub() TypeKey("   "))
        Assert.True(NoKeyStored())
    End Sub

End Class

Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test as the program's own UI thread would, and answers the modal dialogs that it opens
''' with a WinForms timer, as a user would.
''' </summary>
Friend Module Ui

    Private Steps As New Queue(Of Func(Of Form, Boolean))
    Private Failures As New List(Of String)
    Private WithEvents Ticker As System.Windows.Forms.Timer
    Private Waited As Integer

    ''' <summary>The program's default form instances, one set for each UI thread.</summary>
    Public ReadOnly Property Forms() As SoftwareBox.My.MyProject.MyForms
        Get
            Return SoftwareBox.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Shows the main window as the program starts it, answering the trial About dialog with Try.</summary>
    Public Function StartProgram() As SoftwareBox.frmMain
        Dim main = Forms.frmMain
        Answer(OnForm(Forms.frmAbout, Sub() Click(Forms.frmAbout.cmdCancel)))
        main.Show()
        Return main
    End Function

    ''' <summary>Runs the body on a new STA thread, so each test gets new default forms.</summary>
    Public Sub RunUi(ByVal body As Action)
        Dim failure As Exception = Nothing
        Steps.Clear()
        Failures.Clear()
        Dim uiThread As New Thread(Sub()
                                       Try
                                           body()
                                       Catch ex As Exception
                                           failure = ex
                                       Finally
                                           If Ticker IsNot Nothing Then Ticker.Dispose()
                                           Ticker = Nothing
                                       End Try
                                   End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.Start()
        uiThread.Join()
        If failure IsNot Nothing Then Throw New Exception("UI thread failed", failure)
        If Steps.Count > 0 Then Failures.Add(Steps.Count & " expected dialog step(s) never ran")
        Assert.Empty(Failures)
    End Sub

    ''' <summary>
    ''' Queues the answers to the next modal dialogs; each step returns False while the topmost
    ''' dialog is not the one it waits for.
    ''' </summary>
    Public Sub Answer(ByVal ParamArray answers() As Func(Of Form, Boolean))
        For Each a In answers
            Steps.Enqueue(a)
        Next
        Waited = 0
        If Ticker Is Nothing Then Ticker = New System.Windows.Forms.Timer With {.Interval = 200}
        Ticker.Start()
    End Sub

    Public Function OnForm(ByVal dialog As Form, ByVal act As Action) As Func(Of Form, Boolean)
        Return Function(f)
                   If f IsNot dialog Then Return False
                   act()
                   Return True
               End Function
    End Function

    Public Function OnTitle(ByVal title As String, ByVal act As Action(Of Form)) As Func(Of Form, Boolean)
        Return Function(f)
                   If f.Text <> title Then Return False
                   act(f)
                   Return True
               End Function
    End Function

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        Dim top As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso f.Modal Then top = f
        Next
        If top Is Nothing OrElse Steps.Count = 0 Then Return
        Try
            If Steps.Peek()(top) Then
                Steps.Dequeue()
                Waited = 0
                Return
            End If
        Catch ex As Exception
            Failures.Add(ex.ToString())
            top.Close()
        End Try
        Waited += 1
        If Waited > 50 Then
            ' Ten seconds on a dialog that no step answers: close it so the test ends and fails.
            Failures.Add("Unanswered dialog '" & top.Text & "'")
            Waited = 0
            top.Close()
        End If
    End Sub

    ''' <summary>Clicks after the timer's tick has returned, so a dialog it opens is answered too.</summary>
    Public Sub Click(ByVal b As Control)
        b.BeginInvoke(New Action(Sub() ClickNow(b)))
    End Sub

    ''' <summary>A user's click on any control, as the control's own Click handler sees it.</summary>
    Public Sub ClickNow(ByVal c As Control)
        If TypeOf c Is Button Then
            CType(c, Button).PerformClick()
        Else
            c.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
        End If
    End Sub

    Public Function ButtonText(ByVal f As Form, ByVal text As String) As Button
        Return f.Controls.OfType(Of Button)().First(Function(b) b.Text = text)
    End Function

    ''' <summary>Types a path into a file dialog's file name box and confirms it, or cancels.</summary>
    Public Sub FillFileDialog(ByVal f As Form, ByVal path As String, Optional ByVal cancel As Boolean = False)
        f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
        Click(CType(If(cancel, f.CancelButton, f.AcceptButton), Button))
    End Sub

    ''' <summary>Picks a base colour swatch of the colour dialog and presses OK.</summary>
    Public Sub PickColor(ByVal f As Form, ByVal wanted As Color)
        Dim swatches As New List(Of Control)
        Dim look As Action(Of Control) = Sub(c)
                                             For Each child As Control In c.Controls
                                                 If child.GetType().Name = "SmallColorControl" Then swatches.Add(child)
                                                 look(child)
                                             Next
                                         End Sub
        look(f)
        ClickNow(swatches.First(Function(s) CType(s.GetType().GetProperty("InternalColor").GetValue(s), Color).ToArgb() = wanted.ToArgb()))
        Click(ButtonText(f, "OK"))
    End Sub

    ''' <summary>The text of a message box, which Mono's message box form draws itself.</summary>
    Public Function MessageText(ByVal f As Form) As String
        Return CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Function

    Public Function NewFolder() As String
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Whether no licence key is stored, as the program reads it.</summary>
    Public Function NoKeyStored() As Boolean
        Return GetSetting("softbox", "rg", "cd", "") = ""
    End Function

End Module

' Drives Form1 as the program creates it: settings.txt beside MTCE.exe, its own buttons pressed.
' The tests share that one file, so they stay in this one class and run one at a time.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' The path is built from the folder of the assembly holding Form1, so the tests write
    ''' settings.txt beside that assembly and not in the working directory.
    ''' </summary>
    Private ReadOnly settings As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Form1).Assembly.Location), "settings.txt")
    Private form As Form1
    Private answerer As Timer
    Private answered As String

    Private Sub WriteSettings(ByVal url As String)
        ' Three lines are written: the page URL, then two codes; the tests below enter 1234 to
        ' unlock and 9876 to be asked whether to close.
        IO.File.WriteAllLines(settings, {url, "1234", "9876"})
    End Sub

    ''' <summary>
    ''' Settings are written before the form is created and shown; the default URL is the portable
    ''' page, which the soft keyboard test relies on.
    ''' </summary>
    Private Sub Start(Optional ByVal url As String = "http://127.0.0.1:8765/MT_Portable.aspx")
        WriteSettings(url)
        form = New Form1
        form.Show()
    End Sub

    Private Sub Press(ByVal ParamArray names() As String)
        For Each name As String In names
            ' Find with True also searches nested controls; index 0 throws when no control has the
            ' name, and the cast throws when it is not a Button.
            CType(form.Controls.Find(name, True)(0), Button).PerformClick()
        Next
    End Sub

    Private Sub Enter(ByVal code As String)
        For Each key As Char In code
            ' Each character becomes a button name, so "12" presses b_1 then b_2.
            Press("b_" & key)
        Next
    End Sub

    Private Sub Send(ByVal keys As String)
        For Each key As Char In keys
            ' Characters go straight to myController, so no button is pressed.
            form.myController(key)
        Next
    End Sub

    Private ReadOnly Property KeypadShown() As Boolean
        Get
            ' The keypad counts as shown while the p_Control panel is visible.
            Return form.Controls.Find("p_Control", True)(0).Visible
        End Get
    End Property

    Private ReadOnly Property PageUrl() As String
        Get
            Return CType(form.Controls.Find("WebBrowser1", True)(0), WebBrowser).Url.ToString
        End Get
    End Property

    Private ReadOnly Property Display() As String
        Get
            Return form.Controls.Find("tb_Code", True)(0).Text
        End Get
    End Property

    ' The message boxes are modal: a timer, ticking inside their loop, presses the button named.
    Private Sub Answer(ByVal button As String)
        ' The timer must be started before the action that opens the box, because the modal box
        ' blocks the test until the box is closed.
        answerer = New Timer With {.Interval = 100}
        AddHandler answerer.Tick, Sub()
                                      ' Any open form other than Form1 is taken to be the message
                                      ' box; until one appears the tick returns and the timer
                                      ' keeps ticking every 100 ms.
                                      Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) TypeOf f IsNot Form1)
                                      If box Is Nothing Then Return
                                      ' Stopping first keeps this timer from answering a later
                                      ' box, and answered keeps that box's caption for the
                                      ' asserts.
                                      answerer.Stop()
                                      answered = box.Text
                                      ' The button is matched by its text, such as "Yes"; First
                                      ' throws when no control has that text.
                                      CType(box.Controls.Cast(Of Control).First(Function(c) c.Text = button), Button).PerformClick()
                                  End Sub
        answerer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If answerer IsNot Nothing Then answerer.Dispose()
        If form IsNot Nothing Then form.Dispose()
    End Sub

    <Fact>
    Public Sub StartOpensThePageWithTheHostName()
        Start()
        Assert.Equal("http://127.0.0.1:8765/MT_Portable.aspx?HN=" & Net.Dns.GetHostName, PageUrl)
        Assert.True(KeypadShown)
    End Sub

    <Fact>
    Public Sub StartAddsTheHostNameToAQuery()
        Start("http://127.0.0.1:8765/MT_Portable.aspx?id=1")
        Assert.Equal("http://127.0.0.1:8765/MT_Portable.aspx?id=1&HN=" & Net.Dns.GetHostName, PageUrl)
    End Sub

    <Fact>
    Public Sub MissingSettingsShowsErrorAndCloses()
        ' Writing the file and then deleting it ensures that no settings.txt exists when the form
        ' is created.
        WriteSettings("")
        IO.File.Delete(settings)
        Answer("OK")
        form = New Form1
        form.Show()
        Assert.Equal("Errore", answered)
        Assert.True(form.Errore)
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub UnlockCodeAndOkHidesKeypad()
        Start()
        Enter("1234")
        Assert.Equal("****", Display)
        Press("b_OK")
        Assert.False(KeypadShown)
        Assert.True(form.Controls.Find("b_lock", True)(0).Visible)
    End Sub

    <Fact>
    Public Sub WrongCodeAndOkClearsDisplayAndKeepsKeypad()
        Start()
        ' 5234 differs from the unlock code 1234 only in its first digit.
        Enter("5234")
        Press("b_OK")
        Assert.Equal("", Display)
        Assert.True(KeypadShown)
        ' A shorter entry after it is not filled out with its digits.
        Enter("1")
        Press("b_OK")
        Assert.True(KeypadShown)
    End Sub

    <Fact>
    Public Sub LockBringsKeypadBack()
        Start()
        Enter("1234")
        Press("b_OK", "b_lock")
        Assert.True(KeypadShown)
    End Sub

    <Fact>
    Public Sub ResetStartsEntryAgain()
        Start()
        Enter("9")
        Press("b_Reset")
        Assert.Equal("", Display)
        Enter("1234")
        Press("b_OK")
        Assert.False(KeypadShown)
    End Sub

    <Fact>
    Public Sub ClosingCodeAnsweredYesCloses()
        Start()
        Answer("Yes")
        Enter("9876")
        Press("b_OK")
        Assert.Equal("Chiudi", answered)
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ClosingCodeAnsweredNoKeepsRunningAndClearsDigits()
        Start()
        Answer("No")
        Enter("9876")
        Press("b_OK")
        Assert.Equal("Chiudi", answered)
        Assert.False(form.IsDisposed)
        ' The digits are gone: OK alone asks nothing more.
        answered = Nothing
        Answer("No")
        Press("b_OK")
        Assert.Null(answered)
        Assert.True(KeypadShown)
    End Sub

    <Fact>
    Public Sub KeyByKeyWrongKeyRestartsUnlockCode()
        Start()
        ' The 5 breaks 1234 after one matching digit; the test expects 234 to leave the keypad up
        ' and then a full 1234 to hide it.
        Send("15234")
        Assert.True(KeypadShown)
        Send("1234")
        Assert.False(KeypadShown)
    End Sub

    <Fact>
    Public Sub KeyByKeyClosingCodeAsksToClose()
        Start()
        Answer("Yes")
        Send("9876")
        Assert.Equal("Chiudi", answered)
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub SoftKeyboardIsPutAwayOnThePortablePage()
        Start()
        ' Setting Enabled raises EnabledChanged, and the test expects the form to set it back to
        ' False on the portable page.
        form.InputPanel1.Enabled = True
        Assert.False(form.InputPanel1.Enabled)
    End Sub

    <Fact>
    Public Sub SoftKeyboardStaysUpOnAnotherPage()
        Start("http://127.0.0.1:8765/Default.aspx")
        form.InputPanel1.Enabled = True
        Assert.True(form.InputPanel1.Enabled)
    End Sub

End Class

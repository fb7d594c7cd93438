<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as a user would: each test sets the registry values it starts from, shows Form1 so
''' that its Load runs, clicks its controls and reads the stored count and the open forms.
''' MONO_REGISTRY_PATH points at a fresh registry seeded from stubs/.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Public Shared ReadOnly Tools As New TheoryData(Of String, Type) From {
        {"Button1", GetType(restore)}, {"Button2", GetType(adduser)}, {"Button3", GetType(movmak)},
        {"Button4", GetType(screensave)}, {"Button5", GetType(volume)}, {"Button6", GetType(pinball)},
        {"Button7", GetType(hearts)}, {"Button8", GetType(mine)}, {"Button9", GetType(solitare)},
        {"Button10", GetType(spider)}, {"Button11", GetType(internet)}, {"Button31", GetType(pow)},
        {"Button33", GetType(display)}, {"Button35", GetType(joystick)}, {"Button36", GetType(chkdsk)},
        {"Button37", GetType(name)}, {"Button38", GetType(music)}, {"Button39", GetType(rempro)},
        {"Button41", GetType(setacc)}, {"Button42", GetType(email)}, {"Button43", GetType(network)},
        {"Button44", GetType(Background)}, {"Button45", GetType(fontsize)}, {"Button46", GetType(screensize)},
        {"Button47", GetType(clock)}, {"Button48", GetType(colsch)}, {"Button49", GetType(diskclean)},
        {"Button50", GetType(sleep)}, {"Button56", GetType(language)}, {"Button57", GetType(mouse)},
        {"Button58", GetType(firewall)}, {"Button75", GetType(tour)}, {"Button76", GetType(isec)},
        {"Button77", GetType(sysec)}, {"Button78", GetType(cal)}, {"Button79", GetType(history)},
        {"Button80", GetType(sound)}, {"Button96", GetType(font)}, {"Button97", GetType(homepage)},
        {"Button98", GetType(password)}, {"Button99", GetType(defrag)}}

    ''' <summary>
    ''' Runs before each test, so each starts from a 32-bit architecture value and no geb1 key;
    ''' passing False lets DeleteSubKeyTree do nothing when the key is already absent.
    ''' </summary>
    Public Sub New()
        SetArchitecture("x86")
        Registry.LocalMachine.CreateSubKey("Software").DeleteSubKeyTree("geb1", False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Copies OpenForms into a list before disposing, because each disposed form drops out of
        ' the collection being walked; this clears every window a test opened, visible or hidden.
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            open.Dispose()
        Next
        ' Takes up the quit message that an Application.Exit leaves, which would end the next modal loop.
        Application.DoEvents()
    End Sub

    ''' <summary>Writes through the same path as Form1_Load, as Mono keeps one cache per path.</summary>
    Private Shared Sub SetArchitecture(ByVal value As String)
        Registry.LocalMachine.CreateSubKey("SYSTEM\\CurrentControlSet\\Control\\Session Manager\\Environment").SetValue("PROCESSOR_ARCHITECTURE", value)
    End Sub

    Private Shared Sub SetCount(ByVal value As String)
        Registry.LocalMachine.CreateSubKey("Software\geb1").SetValue("timesrun", value)
    End Sub

    ''' <summary>
    ''' Gives Nothing instead of throwing when the key does not exist, so a test can check that a
    ''' count was never written.
    ''' </summary>
    Private Shared Function Count() As Object
        Dim key = Registry.LocalMachine.OpenSubKey("Software\geb1")
        Return If(key Is Nothing, Nothing, key.GetValue("timesrun"))
    End Function

    ''' <summary>
    ''' Uses Show rather than ShowDialog, so Load runs and control returns to the test at once with
    ''' the form still open.
    ''' </summary>
    Private Shared Function Start() As Form1
        Dim f As New Form1()
        f.Show()
        Return f
    End Function

    Private Shared Sub Click(ByVal f As Form1, ByVal button As String)
        ' Finds the button by name among the form's own controls only; a name not found there
        ' gives Nothing, and PerformClick then throws a NullReferenceException.
        CType(f.Controls(button), Button).PerformClick()
    End Sub

    ''' <summary>Raises Click on a label or tray icon, which have no PerformClick.</summary>
    Private Shared Sub RaiseClick(ByVal target As Object)
        ' Calls the non-public OnClick through reflection with EventArgs.Empty as its one
        ' argument, which raises the same Click handlers a user's click would.
        target.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>Lets the window manager answer, for at most two seconds.</summary>
    Private Shared Sub WaitFor(ByVal done As Func(Of Boolean))
        ' Polls every 10 ms, pumping messages on each pass so queued window events reach the form;
        ' after two seconds it returns even if done is still false, and the caller's asserts then
        ' report the failure.
        Dim deadline = DateTime.Now.AddSeconds(2)
        While Not done() AndAlso DateTime.Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Private Shared Function Shown(ByVal type As Type) As Form
        ' Matches the exact type and visible forms only, so a window left hidden by an earlier
        ' step is ignored; SingleOrDefault throws if two visible forms of the type are open.
        Return Application.OpenForms.Cast(Of Form)().SingleOrDefault(Function(open) open.GetType() Is type AndAlso open.Visible)
    End Function

    <Fact>
    Public Sub StartShowsTheUsesLeftAndTheExpiredTrial()
        ' A first start with no key shows 30 uses left in the caption; storing Form1's dd value
        ' and starting a new form gives the expired caption instead.
        Assert.EndsWith("You have 30 uses left!", Start().Text)
        SetCount(New Form1().dd)
        Assert.Equal("Trial period has expired", Start().Text)
    End Sub

    <Theory, MemberData(NameOf(Tools))>
    Public Sub ToolButtonOpensItsWindowAndSpendsAUse(ByVal button As String, ByVal tool As Type)
        Dim f = Start()
        Click(f, button)
        Assert.NotNull(Shown(tool))
        ' One click from an empty count hides the main window behind the tool and stores f.a.
        Assert.False(f.Visible)
        Assert.Equal(f.a, Count())
    End Sub

    <Theory, MemberData(NameOf(Tools))>
    Public Sub ToolButtonOpensTheOrderScreenOnceTheTrialIsSpent(ByVal button As String, ByVal tool As Type)
        Dim f = Start()
        ' With dd stored before the click, the button shows the order form in place of its tool
        ' and leaves the stored value as it was.
        SetCount(f.dd)
        Click(f, button)
        Assert.NotNull(Shown(GetType(order)))
        Assert.Null(Shown(tool))
        ' Button49 alone leaves the main window open beside the order screen.
        Assert.Equal(button = "Button49", f.Visible)
        Assert.Equal(f.dd, Count())
    End Sub

    <Fact>
    Public Sub MinimisingGoesToTheTrayAndTheTrayBringsFormBack()
        Dim f = Start()
        f.WindowState = FormWindowState.Minimized
        ' Minimising from code reaches the form through the window manager, so the hide to the
        ' tray is waited for rather than checked at once.
        WaitFor(Function() Not f.Visible)
        Assert.False(f.Visible)
        Assert.True(f.NotifyIcon1.Visible)
        ' Minimised from code rather than through the window manager, as a user does, a window comes
        ' back minimised under Mono when next shown, so each restore below starts from a window
        ' hidden to the tray in its normal state.
        For Each restore As Action In {Sub() RaiseClick(f.NotifyIcon1), Sub() f.MenuItem1.PerformClick()}
            ' Each pass starts a new form, hidden with the tray icon showing, then restores it
            ' through the tray icon's click and then through MenuItem1.
            f = Start()
            f.Hide()
            f.NotifyIcon1.Visible = True
            restore()
            ' Mono reports a maximised window as Normal, so its size is what shows it maximised.
            WaitFor(Function() f.Width >= Screen.PrimaryScreen.WorkingArea.Width)
            Assert.True(f.Visible)
            Assert.True(f.Width >= Screen.PrimaryScreen.WorkingArea.Width)
            Assert.False(f.NotifyIcon1.Visible)
        Next
    End Sub

    <Theory, InlineData("MenuItem2"), InlineData("Button74")>
    Public Sub ExitEndsTheApplication(ByVal control As String)
        Dim f = Start()
        ' Starts as None, so an exit that never raises FormClosing fails the assertion below.
        Dim reason As CloseReason = CloseReason.None
        AddHandler f.FormClosing, Sub(sender, e) reason = e.CloseReason
        If control = "MenuItem2" Then f.MenuItem2.PerformClick() Else Click(f, control)
        Assert.Equal(CloseReason.ApplicationExitCall, reason)
    End Sub

    <Fact>
    Public Sub Label1OpensTheOrderScreenWithoutSpendingAUse()
        Dim f = Start()
        ' Stores f.c first, so the unchanged value after the click shows that Label1 spends no
        ' use.
        SetCount(f.c)
        RaiseClick(f.Label1)
        Assert.NotNull(Shown(GetType(order2)))
        Assert.False(f.Visible)
        Assert.Equal(f.c, Count())
    End Sub

    <Fact>
    Public Sub OrderScreenLeadsToRegistrationAndTheAgreementAndBack()
        Dim f = Start()
        RaiseClick(f.Label1)
        ' Each screen hides itself as it opens the next, and the agreement's Button1 brings the
        ' registration screen back into view.
        Dim orderScreen = CType(Shown(GetType(order2)), order2)
        orderScreen.Button1.PerformClick()
        Assert.False(orderScreen.Visible)
        Dim registration = CType(Shown(GetType(serial)), serial)
        registration.Button1.PerformClick()
        Assert.False(registration.Visible)
        Dim agreement = CType(Shown(GetType(useagree)), useagree)
        Assert.NotNull(agreement.PictureBox1.Image)
        agreement.Button1.PerformClick()
        Assert.False(agreement.Visible)
        Assert.NotNull(Shown(GetType(serial)))
    End Sub

    <Fact>
    Public Sub UsesOnDifferentButtonsAddUpToTheLastStep()
        Dim f = Start()
        Click(f, "Button44")
        ' Button44 hid the main window, so it is shown again before each later click; two clicks
        ' on different buttons take the count to f.b, and jumping to cc, then one more click,
        ' still opens Hearts and stores dd.
        f.Show()
        Click(f, "Button99")
        Assert.Equal(f.b, Count())
        SetCount(f.cc)
        f.Show()
        Click(f, "Button7")
        Assert.NotNull(Shown(GetType(hearts)))
        Assert.Equal(f.dd, Count())
    End Sub

    <Fact>
    Public Sub StoredValueThatMatchesNoStepOpensNothing()
        Dim f = Start()
        ' A value matching no step makes the click open nothing: the main window stays as the only
        ' open form and the stored value is left untouched.
        SetCount("tampered")
        Click(f, "Button1")
        Assert.True(f.Visible)
        Assert.Equal(1, Application.OpenForms.Count)
        Assert.Equal("tampered", Count())
    End Sub

    <Theory, InlineData("amd64"), InlineData("AMD64")>
    Public Sub SixtyFourBitHostEndsTheProgramWithoutReadingTheCount(ByVal architecture As String)
        ' Set before the form is built so that Load reads it; both letter cases lead to the same
        ' exit.
        SetArchitecture(architecture)
        Dim f As New Form1()
        Dim reason As CloseReason = CloseReason.None
        AddHandler f.FormClosing, Sub(sender, e) reason = e.CloseReason
        Dim hiddenBehindMessage As Boolean
        ' The tick runs inside the modal loop that f.Show is expected to enter, records whether f
        ' is hidden at that moment, and closes the one other open form so Show can return.
        Dim closer As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler closer.Tick, Sub()
                                    closer.Stop()
                                    hiddenBehindMessage = Not f.Visible
                                    Application.OpenForms.Cast(Of Form)().Single(Function(open) open IsNot f).Close()
                                End Sub
        f.Show()
        Assert.True(hiddenBehindMessage)
        Assert.Equal(CloseReason.ApplicationExitCall, reason)
        ' The geb1 key the constructor deleted must still be absent, showing that no count was
        ' written.
        Assert.Null(Registry.LocalMachine.OpenSubKey("Software\geb1"))
    End Sub
End Class

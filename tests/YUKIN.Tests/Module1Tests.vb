''' <summary>
''' Runs the program's Main with real command-line switches and watches the forms it opens through a
''' Windows Forms timer on the test thread. That timer fires only while Main is pumping messages, so
''' the callback sees and drives each form as Main shows it. The screensaver switch shows the splash
''' only when yuki is set, then the screen until a key. Settings switches and no argument open
''' frmproperty, while "/p" opens nothing.
''' </summary>
Public Class Module1Tests
    Inherits SettingsTest

    ''' <summary>
    ''' Joined with "|" so that each test can split its whole settings text into lines.
    ''' </summary>
    Private Const AllScenesOff As String = "heisa=False|heisa2=False|taniguchi=False|tsuruya=False|syoushitsu=False|FadeOut=False"

    ''' <summary>
    ''' Runs Module1.Main; every 100 ms until it returns, act sees the forms then open, the newest
    ''' last. After 15 s every open form is closed, so a test that goes wrong ends.
    ''' </summary>
    Private Shared Sub RunMain(ByVal args() As String, ByVal act As Action(Of Form()))
        Dim ticks As Integer = 0
        ' 100 ms per tick and a cap of 150 ticks give the 15 s limit in the summary.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       ticks += 1
                                       Dim forms() As Form = Application.OpenForms.Cast(Of Form)().ToArray()
                                       If ticks > 150 Then
                                           Array.ForEach(forms, Sub(f) f.Close())
                                       ElseIf forms.Length > 0 Then
                                           act(forms)
                                       End If
                                   End Sub
            timer.Start()
            ' Main blocks until its own forms close, so the timer must already be started.
            Main(args)
        End Using
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub ScreensaverShowsTheSplashWhenSetThenTheScreenUntilAKey(ByVal yuki As Boolean)
        ' With every scene off, the yuki key alone decides whether the splash is shown.
        WriteSettings(("[main]|yuki=" & yuki & "|" & AllScenesOff).Split("|"c))
        Dim splashSeen As Boolean = False
        Dim screen As frmscr = Nothing
        Dim typing As Boolean = False
        RunMain({"/s"}, Sub(forms)
                            If TypeOf forms.Last() Is Splash Then splashSeen = True
                            ' The Nothing check records the screen and presses a key only once,
                            ' even though later ticks see the same form.
                            If TypeOf forms.Last() Is frmscr AndAlso screen Is Nothing Then
                                screen = DirectCast(forms.Last(), frmscr)
                                ' Read before the key press, since the key starts closing the
                                ' screen.
                                typing = screen.tmrmain.Enabled
                                Raise(screen, "frmscr_KeyDown", New KeyEventArgs(Keys.A))
                            End If
                        End Sub)
        Assert.Equal(yuki, splashSeen)
        Assert.True(typing)
        Assert.Equal(Windows.Forms.Screen.PrimaryScreen.Bounds, screen.Bounds)
        Assert.False(screen.Visible)
        screen.Dispose()
    End Sub

    <Fact>
    Public Sub SettingsSwitchPicksAFontAndSavesOnOk()
        WriteSettings(("[main]|yuki=True|" & AllScenesOff & "|fontfamily=IPAGothic|fontsize=16").Split("|"c))
        ' Mono's FontDialog lists fixed-pitch fonts only by its own test, so the pick keeps the
        ' family the dialog shows and changes the size.
        Dim family As String = Nothing
        Dim shown As String = Nothing
        RunMain({"/c:123"}, Sub(forms)
                                Dim top As Form = forms.Last()
                                If TypeOf top Is frmproperty AndAlso shown Is Nothing Then
                                    ' Setting shown to "" marks the queue as done, so later ticks
                                    ' do not post the same clicks again.
                                    shown = ""
                                    ' Queued, so that this tick ends and the next ones reach the font dialog.
                                    top.BeginInvoke(New MethodInvoker(Sub()
                                                                          Raise(top, "Button1_Click")
                                                                          shown = DirectCast(GetMember(top, "TextBox1"), TextBox).Text
                                                                          Raise(top, "btnOK_Click")
                                                                      End Sub))
                                ElseIf TypeOf top IsNot frmproperty Then
                                    Dim dialog As FontDialog = DirectCast(GetMember(forms.First(), "FontDialog1"), FontDialog)
                                    family = dialog.Font.Name
                                    dialog.Font = New Font(family, 14)
                                    ' The dialog's AcceptButton is its OK, which returns the
                                    ' changed font to Button1_Click.
                                    DirectCast(top.AcceptButton, Button).PerformClick()
                                End If
                            End Sub)
        Assert.Equal(family & " , 14", shown)
        Assert.Equal(family, ini.GetProfileString("main", "fontfamily"))
        Assert.Equal(14, ini.GetProfileInt("main", "fontsize"))
        ' heisa turns True because no scene box is ticked, as in the settings form's own test.
        Assert.True(ini.GetProfileBoolean("main", "heisa", False))
    End Sub

    <Fact>
    Public Sub NoArgumentOpensTheSettingsAndAnOtherSwitchNothing()
        WriteSettings(("[main]|yuki=True|" & AllScenesOff & "|fontfamily=IPAGothic|fontsize=16").Split("|"c))
        Dim seen As New List(Of Form)
        Dim act As Action(Of Form()) = Sub(forms)
                                           seen.AddRange(forms)
                                           ' Cancels whichever form is newest, so each run ends as
                                           ' soon as a form appears.
                                           Raise(forms.Last(), "btnCan_Click")
                                       End Sub
        RunMain({}, act)
        ' With no argument, frmproperty must be the only form seen.
        Assert.IsType(Of frmproperty)(Assert.Single(seen))
        RunMain({"/p"}, act)
        ' The count stays at one because "/p" opens no form.
        Assert.Single(seen)
    End Sub
End Class

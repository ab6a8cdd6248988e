Public Class FrmscrTests
    Inherits SettingsTest

    ''' <summary>Shows frmscr over settings with every scene off; its first tick has run init.</summary>
    Private Shared Function ShowScreen(ByVal fadeOut As Boolean) As frmscr
        ' With every scene False, init can only fall back to BAG; the fadeOut flag goes in as
        ' "True" or "False" through string concatenation.
        WriteSettings("[main]", "heisa=False", "heisa2=False", "yuki=False", "taniguchi=False", "tsuruya=False",
                      "syoushitsu=False", "FadeOut=" & fadeOut, "fontfamily=ＭＳ ゴシック", "fontsize= 20")
        Dim scr As New frmscr()
        scr.Show()
        Tick(scr, 1)
        Return scr
    End Function

    ''' <summary>Shows frmscr and has it type the given script from its start.</summary>
    Private Shared Function ShowScript(ByVal ParamArray script() As String) As frmscr
        Dim scr As frmscr = ShowScreen(False)
        ' TYPESTR is module state shared by every form, so setting it here changes what this
        ' screen types next.
        TYPESTR = script
        ' Putting typeno back to 0 makes the next tick read the first entry of the new script
        ' rather than continue BAG.
        SetField(scr, "typeno", 0)
        Return scr
    End Function

    Private Shared Sub Tick(ByVal scr As frmscr, ByVal times As Integer)
        For i As Integer = 1 To times
            Raise(scr, "tmrmain_Tick")
        Next
    End Sub

    Private Shared Function Typed(ByVal scr As frmscr) As String
        ' maintext holds only the typed text; lblmain.Text gets it, plus the cursor, on the
        ' back-buffer tick.
        Return CStr(GetMember(scr, "maintext"))
    End Function

    <Fact>
    Public Sub LoadTakesTheSettingsAndBagIsTypedOneCharacterATick()
        Using scr As frmscr = ShowScreen(False)
            Assert.Equal("ＭＳ ゴシック", scr.lblmain.Font.OriginalFontName)
            Assert.Equal(20.0F, scr.lblmain.Font.Size)
            Assert.Equal(Screen.PrimaryScreen.Bounds, scr.Bounds)
            Assert.Equal(scr.ClientRectangle, scr.lblmain.Bounds)
            Assert.True(scr.tmrmain.Enabled)
            ' init draws at random: with every scene off, each draw falls back to BAG.
            For i As Integer = 1 To 100
                scr.init()
                Assert.Same(BAG, TYPESTR)
            Next
            ' After three more ticks, each single tick must add exactly one character of the line.
            Tick(scr, 3)
            Dim line As String = "YUKI.N>これは閉鎖空間移動プログラムのバグではない"
            For i As Integer = 1 To line.Length
                Tick(scr, 1)
                Assert.Equal(line.Substring(0, i), Typed(scr))
            Next
            ' The back-buffer tick copies maintext to the label with a trailing "_" cursor.
            Raise(scr, "tmrBackBuffer_Tick")
            Assert.Equal(line & "_", scr.lblmain.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PlusAndSlashStartNewLinesAndSlashTakesTheIndent()
        ' The indent from "s2" shows only before the text of the "/" entry, and the lone "+" ends
        ' with a bare new line.
        Using scr As frmscr = ShowScript("+ab", "s2", "/cd", "+")
            Tick(scr, 8)
            Assert.Equal("ab" & vbNewLine & "  cd" & vbNewLine, Typed(scr))
        End Using
    End Sub

    <Fact>
    Public Sub DashRunRewritesOnlyItsOwnText()
        Using scr As frmscr = ShowScript("+a", "-bc", "-d", "*10", "-e", "%1", "-f")
            Tick(scr, 3)
            Assert.Equal("a" & vbNewLine & "bc", Typed(scr))
            ' Each "-" entry replaces the text of the one before it in the run, while the "a" line
            ' typed before the run stays.
            Tick(scr, 3)
            Assert.Equal("a" & vbNewLine & "e", Typed(scr))
            ' A clear ends the run: the next "-" entry starts on the empty screen.
            Tick(scr, 2)
            Assert.Equal("f", Typed(scr))
        End Using
    End Sub

    <Fact>
    Public Sub StarWaitsOnceTSetsTheDelayAndASwitchesItAfterNTicks()
        Using scr As frmscr = ShowScript("t50", "*700", "+x", "a2,30", "+abc")
            Dim intervals As New List(Of Integer)
            For i As Integer = 1 To 9
                Tick(scr, 1)
                intervals.Add(scr.tmrmain.Interval)
            Next
            ' The first tick still shows the default 100 ms. The "*700" wait lasts a single tick
            ' before the "t50" delay returns, and "a2,30" only moves the delay to 30 from the
            ' eighth tick.
            Assert.Equal({100, 700, 50, 50, 50, 50, 50, 30, 30}, intervals)
        End Using
    End Sub

    <Fact>
    Public Sub PercentFadesTheTextStepByStepThenClearsIt()
        Using scr As frmscr = ShowScript("+ab", "%10,5", "+c")
            Tick(scr, 4)
            ' 10 × 14 + 100 + 5 = 245: fourteen fade steps of 10 ms each, 100 more, and the 5 from
            ' "%10,5".
            Assert.Equal(10 * 14 + 100 + 5, scr.tmrmain.Interval)
            Assert.True(scr.tmrFade.Enabled)
            Assert.Equal(10, scr.tmrFade.Interval)
            Dim levels As New List(Of Integer)
            For i As Integer = 1 To 14
                Raise(scr, "tmrFade_Tick")
                levels.Add(scr.lblmain.ForeColor.R)
            Next
            ' 0xDD is 221, or 13 × 0x11, so after the first raise leaves &HDD, thirteen more reach
            ' 0.
            Assert.Equal({&HDD, &HCC, &HBB, &HAA, &H99, &H88, &H77, &H66, &H55, &H44, &H33, &H22, &H11, &H0}, levels)
            Assert.Equal("ab", Typed(scr))
            ' The fifteenth fade tick stops the fade and hands control back to tmrmain; the text
            ' is cleared only on the next main tick.
            Raise(scr, "tmrFade_Tick")
            Assert.False(scr.tmrFade.Enabled)
            Assert.True(scr.tmrmain.Enabled)
            Tick(scr, 1)
            Assert.Equal("c", Typed(scr))
            Assert.Equal(&HDD, scr.lblmain.ForeColor.R)
        End Using
    End Sub

    <Fact>
    Public Sub EnterWhileAtOnCountsDownToTanabata()
        Using scr As frmscr = ShowScript("@ON", "+abc")
            Tick(scr, 1)
            ' Enter after "@ON" replaces the text with the confirmation line and stops both the
            ' typing and the closing timers.
            Raise(scr, "frmscr_KeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal("緊急脱出プログラム起動確認", Typed(scr))
            Assert.False(scr.tmrmain.Enabled)
            Assert.False(scr.closefa.Enabled)
            Assert.Equal(2000, scr.tmrbreakch.Interval)
            Dim ticks As Integer = 0
            ' The tick cap makes a countdown that never stops fail the test instead of hanging it.
            Do While scr.tmrbreakch.Enabled And ticks < 100000
                Raise(scr, "tmrbreakch_Tick")
                ticks += 1
            Loop
            Assert.Equal("2003/07/07" & vbCrLf & "08:00:00 PM", Typed(scr))
            ' When the countdown ends it restarts tmrmain at 2000 ms, and the next main tick
            ' switches the script to TANABATA.
            Assert.Equal(2000, scr.tmrmain.Interval)
            Assert.True(scr.tmrmain.Enabled)
            Tick(scr, 1)
            Assert.Same(TANABATA, TYPESTR)
        End Using
    End Sub

    <Fact>
    Public Sub OtherKeysEnterWithoutAtOnClicksAndMovesClose()
        ' Each entry is a different way to start closing, and each gets its own fresh screen
        ' below.
        Dim starts As New List(Of Action(Of frmscr)) From {
            Sub(scr) Raise(scr, "frmscr_KeyDown", New KeyEventArgs(Keys.A)),
            Sub(scr) Raise(scr, "frmscr_KeyDown", New KeyEventArgs(Keys.Enter)),
            Sub(scr) Raise(scr, "frmscr_MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)),
            Sub(scr) Raise(scr, "lblmain_Click"),
            Sub(scr)
                Raise(scr, "frmscr_MouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
                ' The first move only records the pointer; closing starts on the second move,
                ' which changes x from 5 to 6.
                Assert.False(scr.closefa.Enabled)
                Raise(scr, "frmscr_MouseMove", New MouseEventArgs(MouseButtons.None, 0, 6, 5, 0))
            End Sub}
        For Each start As Action(Of frmscr) In starts
            Using scr As frmscr = ShowScreen(False)
                start(scr)
                Assert.True(scr.closefa.Enabled)
                ' With FadeOut off, one closefa tick is enough to hide the form.
                Raise(scr, "closefa_Tick")
                Assert.False(scr.Visible)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub FadeOutStepsTheOpacityDownBeforeClosing()
        Using scr As frmscr = ShowScreen(True)
            Raise(scr, "frmscr_KeyDown", New KeyEventArgs(Keys.Space))
            Dim steps As New List(Of Double)
            ' The cap of ten ticks ends the loop even if the form never hides.
            Do While scr.Visible And steps.Count < 10
                Raise(scr, "closefa_Tick")
                steps.Add(scr.Opacity)
            Loop
            ' The opacity falls by 0.25 per tick, and the form hides on the tick that reaches 0.
            Assert.Equal({0.75, 0.5, 0.25, 0.0}, steps)
        End Using
    End Sub
End Class

Public Class frmscr
    Dim initflg As Boolean = True
    Dim clsflg As Boolean = True
    Dim brflg As Boolean = True
    Dim curflg As Boolean = True
    ''' <summary>
    ''' typeno indexes the current TYPESTR entry; count is how many characters of the current "+" or
    ''' "/" entry have been typed.
    ''' </summary>
    Dim typeno As Integer = 0
    Dim count As Integer = 0
    Dim sublength As Integer = 0
    ''' <summary>
    ''' Typing ticks left before the base delay switches to aftwait; -1 means no switch is pending.
    ''' </summary>
    Dim aftcnt As Integer = -1
    Dim aftwait As Integer = 0
    Dim fadecnt As Integer = 0
    ''' <summary>
    ''' Indent width requested by "s". It is turned into Spacelng at the end of the tick and then
    ''' set to -1, so the conversion runs once per request.
    ''' </summary>
    Dim sps As Integer = 0
    ''' <summary>
    ''' waittime is the delay before the next tick. It is reset from tmpwait each tick, and "*" and
    ''' "%" override it for that one tick.
    ''' </summary>
    Dim waittime As Integer = 100
    Dim tmpwait As Integer = 100
    ''' <summary>
    ''' Prefix of the last typed entry since a clear; a "-" entry overwrites earlier text only while
    ''' this is "-".
    ''' </summary>
    Dim brflg2 As String = ""
    Dim Spacelng As String = ""
    Dim maintext As String = ""
    Dim cur As String = ""
    Dim syouflg As Boolean = True
    Dim atflg As Boolean = False
    Dim kinkyuflg As Boolean = False
    ''' <summary>
    ''' Fourteen gray levels, from light to black. cls applies the first, and a fade steps through
    ''' them all.
    ''' </summary>
    Dim colorn() As Integer = {&HDD, &HCC, &HBB, &HAA, &H99, &H88, &H77, &H66, &H55, &H44, &H33, &H22, &H11, &H0}
    Dim setheisa As Boolean
    Dim setheisa2 As Boolean
    Dim tani As Boolean
    Dim tsu As Boolean
    Dim syou As Boolean
    Dim fade As Boolean
    ''' <summary>
    ''' Moment shown by the Enter countdown, starting from the current time.
    ''' </summary>
    Dim breakch As Date

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf frmscr_Load
    End Sub

    ''' <summary>
    ''' Reads the scenes, FadeOut and the font saved by frmproperty, covers the screen, hides the
    ''' pointer and starts tmrmain, whose first tick runs init.
    ''' </summary>
    Private Sub frmscr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        setheisa = ini.GetProfileBoolean("main", "heisa", True)
        setheisa2 = ini.GetProfileBoolean("main", "heisa2", True)
        tani = ini.GetProfileBoolean("main", "taniguchi", True)
        tsu = ini.GetProfileBoolean("main", "tsuruya", True)
        syou = ini.GetProfileBoolean("main", "syoushitsu", True)
        fade = ini.GetProfileBoolean("main", "FadeOut", True)
        lblmain.Font = New Font(ini.GetProfileString("main", "fontfamily", lblmain.Font.Name), ini.GetProfileInt("main", "fontsize", CInt(lblmain.Font.Size)))
        Me.Bounds = Screen.PrimaryScreen.Bounds
        lblmain.Dock = DockStyle.Fill
        Cursor.Hide()
        tmrmain.Start()
    End Sub

    Private Sub frmscr_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' The first event only records the position, so the event raised when the form appears
        ' does not close it; any later event at a new position does.
        Static beforex As Integer = -1
        Static beforey As Integer = -1
        If beforex = -1 And beforey = -1 Then
            beforex = e.X
            beforey = e.Y
        ElseIf beforex <> e.X Or beforey <> e.Y Then
            closefa.Start()
        End If
    End Sub
    Private Sub frmscr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If atflg AndAlso e.KeyCode = Keys.Enter Then
            ' Cleared so a second Enter closes the form instead of restarting the countdown.
            atflg = False
            ' Clears the screen as "%" does, which also sets back the gray a fade has lowered.
            cls()
            maintext = "緊急脱出プログラム起動確認"
            breakch = Now()
            ' Halts the script, and a "%" fade that would restart it, so the countdown alone writes
            ' maintext. Its first tick comes after 2000 ms, the rest every 20 ms.
            tmrmain.Stop()
            tmrFade.Stop()
            tmrbreakch.Interval = 2000
            tmrbreakch.Start()
        Else
            closefa.Start()
        End If
    End Sub

    Private Sub frmscr_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        closefa.Start()
    End Sub

    ''' <summary>
    ''' Toggles the cursor between "_" and a space every 500 ms, the interval that init sets.
    ''' </summary>
    Private Sub tmrblink_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrblink.Tick
        If curflg Then
            cur = "_"
            curflg = False
        Else
            cur = " "
            curflg = True
        End If
    End Sub

    Private Sub tmrBackBuffer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrBackBuffer.Tick
        ' Assigns and repaints only when the composed text has changed, so idle ticks cause no
        ' redraw.
        If lblmain.Text <> (maintext & cur) Then
            lblmain.Text = maintext & cur
            lblmain.Refresh()
        End If

        ' Polls the pointer as well as handling MouseMove. These statics are separate from the
        ' ones in MouseMove, and the first tick records the starting position.
        Static beforex As Integer = -1
        Static beforey As Integer = -1
        If beforex = -1 And beforey = -1 Then
            beforex = MousePosition.X
            beforey = MousePosition.Y
        ElseIf beforex <> MousePosition.X Or beforey <> MousePosition.Y Then
            closefa.Start()
        End If
    End Sub

    Private Sub lblmain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblmain.Click
        closefa.Start()
    End Sub

    Private Sub closefa_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closefa.Tick
        ' The pointer was hidden on load.
        Cursor.Show()
        If fade Then
            ' With fading, each tick lowers Opacity by 0.25: 1.0, 0.75, 0.5, 0.25. The fourth tick
            ' sees 0.25, which is at most 0.3, and closes the form.
            If Me.Opacity <= 0.3 Then ' 透明度が0.3以下になったら，閉じる
                Me.Close()
            End If
            Me.Opacity -= 0.25
        Else
            Me.Close()
        End If
    End Sub
    Private Sub tmrmain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrmain.Tick
        ' Both timers stop here so that only this tick moves the script forward; the end of the
        ' tick, or the end of a fade, starts tmrmain again.
        tmrmain.Stop()
        tmrFade.Stop()
        If initflg Then
            init()
        End If
        If clsflg Then
            cls()
        End If
        ' After the last entry, init runs 100 ms later and picks a new script.
        If typeno >= TYPESTR.Length Then
            initflg = True
            tmrmain.Interval = 100
            tmrmain.Start()
            Exit Sub
        End If
        waittime = tmpwait
        Select Case TYPESTR(typeno).Substring(0, 1)
            Case "+", "/"
                tmrblink.Stop()
                curflg = False
                cur = "_"
                tmrblink.Start()
                ' When an entry begins, a newline is added unless it is the first line since a
                ' clear.
                If count = 0 Then
                    If brflg Then
                        brflg = False
                    Else
                        maintext = maintext & vbNewLine
                    End If
                End If
                ' "+abc" takes three typing ticks and then a fourth tick that moves to the next
                ' entry. A "/" entry puts Spacelng in front of its first character.
                If count < TYPESTR(typeno).Length - 1 Then
                    If count = 0 AndAlso TYPESTR(typeno).Substring(0, 1) = "/" Then
                        maintext = maintext & Spacelng
                    End If
                    count += 1
                    maintext = maintext & TYPESTR(typeno).Substring(count, 1)
                    brflg2 = TYPESTR(typeno).Substring(0, 1)
                Else
                    count = 0
                    typeno += 1
                End If
                ' "a3,500" sets aftcnt to 2. Typing ticks take it from 2 to 1 and then to 0, and
                ' the next tick sets tmpwait to 500, which applies from the following tick.
                If aftcnt = 0 Then
                    tmpwait = aftwait
                    aftcnt -= 1
                ElseIf aftcnt < 0 Then
                    aftcnt = -1
                Else
                    aftcnt -= 1
                End If
            Case "-"
                tmrblink.Stop()
                curflg = False
                cur = "_"
                tmrblink.Start()
                ' Consecutive "-" entries rewrite the same text. After "-abc", sublength is 3, so
                ' "-xy" removes "abc" and leaves "xy". Only "+", "/" and a clear change brflg2, so
                ' other commands between them keep the chain.
                If brflg2 <> "-" Then
                    sublength = 0
                    If brflg Then
                        brflg = False
                    Else
                        maintext = maintext & vbNewLine
                    End If
                End If
                maintext = maintext.Remove(maintext.Length - sublength, sublength)
                maintext = maintext & TYPESTR(typeno).Substring(1)
                sublength = TYPESTR(typeno).Length - 1
                brflg2 = "-"
                typeno += 1
            Case "*"
                ' "*n" makes only the next delay n ms.
                waittime = Integer.Parse(TYPESTR(typeno).Substring(1))
                typeno += 1
            Case "%"
                ' "%50,300" fades in 50 ms steps and waits 50*14+100+300 = 1100 ms. clsflg makes
                ' the following tick clear the screen.
                Dim c() As String = TYPESTR(typeno).Substring(1).Split(","c)
                If c.Length < 2 Then
                    waittime = Integer.Parse(c(0)) * colorn.Length + 100
                Else
                    waittime = Integer.Parse(c(0)) * colorn.Length + 100 + Integer.Parse(c(1))
                End If
                fadeout(Integer.Parse(c(0)))
                clsflg = True
                typeno += 1
            Case "t"
                ' "tn" sets the base delay for every later tick.
                tmpwait = Integer.Parse(TYPESTR(typeno).Substring(1))
                typeno += 1
            Case "a"
                ' "an,m" switches the base delay to m after n more typing ticks.
                Dim c() As String = TYPESTR(typeno).Substring(1).Split(","c)
                aftcnt = Integer.Parse(c(0)) - 1
                aftwait = Integer.Parse(c(1))
                typeno += 1
            Case "s"
                sps = Integer.Parse(TYPESTR(typeno).Substring(1))
                typeno += 1
            Case "@"
                ' The value is compared without regard to case; any value other than "ON" turns
                ' the Enter escape off.
                If TYPESTR(typeno).Substring(1).ToUpper = "ON" Then
                    atflg = True
                Else
                    atflg = False
                End If
                typeno += 1
            Case Else
                ' An unknown prefix shows the entry index and skips that entry.
                Cursor.Show()
                MsgBox("構文エラー" & vbCrLf & "スクリーンセーバーのバグです御報告願います" & vbCrLf & "バグコード：" & typeno)
                typeno += 1
        End Select
        tmrmain.Interval = waittime
        tmrmain.Start()
        ' For example, "s4" leaves Spacelng as four spaces for later "/" entries. The 0 that init
        ' sets gives an empty indent.
        If sps >= 0 Then
            Spacelng = ""
            Do Until sps <= 0
                Spacelng = Spacelng & " "
                sps -= 1
            Loop
            sps = -1
        End If
    End Sub
    ''' <summary>
    ''' Resets all script state and chooses the next script. tmrmain runs this on its first tick,
    ''' and again whenever initflg is set.
    ''' </summary>
    Sub init()
        fadecnt = 0
        sps = 0
        clsflg = True
        brflg = True
        curflg = True
        typeno = 0
        count = 0
        sublength = 0
        waittime = 100
        tmpwait = 100
        brflg2 = ""
        maintext = ""
        cur = ""
        Dim ran As Random = New Random()
        Dim rannum As Integer
        Dim rancnt As Integer = 0
        ' NullType marks "nothing chosen yet", and the loop tests it by reference with Is.
        TYPESTR = NullType
        If kinkyuflg Then
            TYPESTR = TANABATA
            kinkyuflg = False
        Else
            ' Draws up to 15 numbers from 0 to 99. A draw that lands in a disabled range keeps the
            ' sentinel, and BAG is used if all 15 draws miss.
            Do
                rannum = ran.Next(100)
                Select Case rannum
                    ' And-ing with CInt of a Boolean keeps the upper bound when the flag is True
                    ' (-1, all bits set) and makes it 0 when False. That empties any range
                    ' starting above 0; the first starts at 1 + CInt(tani), 1 when tani is False.
                    Case 1 + CInt(tani) To 9 And CInt(tani)
                        TYPESTR = TANIGUCH
                    Case 10 To 19 And CInt(tsu)
                        TYPESTR = TSURUYA
                    Case 20 To 39 And CInt(syouflg) And CInt(syou)
                        TYPESTR = TYPESTR3
                        ' TYPESTR3 can then be picked only once while the form is open.
                        syouflg = False
                    Case 40 To 69 And CInt(setheisa)
                        TYPESTR = TYPESTR0
                    Case 70 To 99 And CInt(setheisa2)
                        TYPESTR = TYPESTR1
                End Select
                rancnt += 1
            Loop While TYPESTR Is NullType And rancnt < 15
            If TYPESTR Is NullType Then
                TYPESTR = BAG
            End If
        End If
        lblmain.Text = ""
        initflg = False
        tmrblink.Interval = 500
        tmrblink.Start()
    End Sub

    ''' <summary>
    ''' Sets the label back to the lightest gray. brflg makes the next line start without a newline,
    ''' and clearing brflg2 ends a chain of "-" entries.
    ''' </summary>
    Sub cls()
        maintext = ""
        lblmain.Text = ""
        fadecnt = 0
        lblmain.ForeColor = Color.FromArgb(colorn(0), colorn(0), colorn(0))
        brflg = True
        brflg2 = ""
        clsflg = False
    End Sub
    Sub fadeout(ByVal timerint As Integer)
        tmrFade.Interval = timerint
        tmrFade.Start()
    End Sub

    Private Sub tmrFade_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFade.Tick
        ' The fourteen gray levels take one tick each, so a fade lasts 15 intervals, counting the
        ' final tick that restarts tmrmain.
        If fadecnt >= colorn.Length Then
            fadecnt = 0
            tmrmain.Start()
            tmrFade.Stop()
            Exit Sub
        End If
        lblmain.ForeColor = Color.FromArgb(colorn(fadecnt), colorn(fadecnt), colorn(fadecnt))
        fadecnt += 1
    End Sub

    Private Sub tmrbreakch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrbreakch.Tick
        tmrbreakch.Interval = 20
        ' Each tick steps back one day, hour, minute and second. Once the fixed target is reached,
        ' the display is clamped to it, the countdown stops, and tmrmain runs init after 2000 ms
        ' with kinkyuflg set.
        If breakch <= #7/7/2003 8:00:00 PM# Then
            breakch = #7/7/2003 8:00:00 PM#
            tmrbreakch.Stop()
            kinkyuflg = True
            initflg = True
            tmrmain.Interval = 2000
            tmrmain.Start()
        Else
            breakch = breakch.AddSeconds(-1)
            breakch = breakch.AddMinutes(-1)
            breakch = breakch.AddHours(-1)
            breakch = breakch.AddDays(-1)
        End If

        ' The text has the form yyyy/MM/dd, a line break, then hh:mm:ss on a 12-hour clock. Hour 0
        ' shows as 12 AM, 12 as 12 PM, and 13 as 01 PM.
        Dim stringhour As Integer
        stringhour = breakch.Hour
        maintext = breakch.Year & "/"
        If breakch.Month < 10 Then
            maintext = maintext & "0" & breakch.Month & "/"
        Else
            maintext = maintext & breakch.Month & "/"
        End If
        If breakch.Day < 10 Then
            maintext = maintext & "0" & breakch.Day & vbCrLf
        Else
            maintext = maintext & breakch.Day & vbCrLf
        End If
        If stringhour < 12 Then
            If stringhour = 0 Then
                stringhour = 12
            End If
        Else
            stringhour = stringhour - 12
            If stringhour = 0 Then
                stringhour = 12
            End If
        End If
        If stringhour < 10 Then
            maintext = maintext & "0" & stringhour & ":"
        Else
            maintext = maintext & stringhour & ":"
        End If
        If breakch.Minute < 10 Then
            maintext = maintext & "0" & breakch.Minute & ":"
        Else
            maintext = maintext & breakch.Minute & ":"
        End If
        If breakch.Second < 10 Then
            maintext = maintext & "0" & breakch.Second
        Else
            maintext &= breakch.Second
        End If
        If breakch.Hour < 12 Then
            maintext &= " AM"
        Else
            maintext &= " PM"
        End If
    End Sub
End Class

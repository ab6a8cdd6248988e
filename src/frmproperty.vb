''' <summary>
''' Lets the user edit display settings stored through ini. Load reads the font, seven checkbox
''' flags and the saved version into fields and controls. The font button changes the font fields
''' through a dialog limited in size and pitch. OK writes everything back and closes, while Cancel
''' closes without saving. flg drives a blinking underscore in the window title on each timer tick.
''' </summary>
Public Class frmproperty
    ''' <summary>
    ''' Font name and whole-point size are held here between Load, the font dialog and OK; only OK
    ''' saves them.
    ''' </summary>
    Private setfont As String
    Private setfontsize As Integer
    Private iniver As String
    ''' <summary>
    ''' True means the title currently ends in an underscore; Load sets it so the first tick removes
    ''' it.
    ''' </summary>
    Private flg As Boolean = False

    Private Sub frmproperty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setfont = ini.GetProfileString("main", "fontfamily")
        setfontsize = ini.GetProfileInt("main", "fontsize")

        chkmov.Checked = CBool(ini.GetProfileString("main", "heisa"))

        chkasc.Checked = CBool(ini.GetProfileString("main", "heisa2"))

        chkspl.Checked = CBool(ini.GetProfileString("main", "yuki"))

        chktani.Checked = CBool(ini.GetProfileString("main", "taniguchi"))

        chktsu.Checked = CBool(ini.GetProfileString("main", "tsuruya"))

        chksyou.Checked = CBool(ini.GetProfileString("main", "syoushitsu"))

        iniver = ini.GetProfileString("Ver", "no")
        ' A missing stored version shows as "Ver.0.0.0.0".
        If String.IsNullOrEmpty(iniver) = True Then
            iniver = "0.0.0.0"
        End If

        chkfade.Checked = CBool(ini.GetProfileString("main", "FadeOut"))

        lblVer.Text = "Ver." & iniver
        ' The label shows the version last saved by OK; the tooltip shows the running build's
        ' version.
        ttpver.SetToolTip(lblVer, Application.ProductVersion)

        fonttotxt()

        Me.Text = "YUKI.N>また図書館へ_"
        flg = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FontDialog1.Font = New Font(setfont, setfontsize)
        FontDialog1.MaxSize = 32
        FontDialog1.MinSize = 9

        FontDialog1.FixedPitchOnly = True
        FontDialog1.AllowVerticalFonts = False
        FontDialog1.ScriptsOnly = True
        FontDialog1.ShowEffects = False
        If FontDialog1.ShowDialog = DialogResult.OK Then
            setfont = FontDialog1.Font.Name
            ' CInt rounds to even, so 10.5 points becomes 10 and 11.5 becomes 12.
            setfontsize = CInt(FontDialog1.Font.Size)
        End If
        ' Runs on cancel too, showing the unchanged values again.
        fonttotxt()
    End Sub

    Private Sub fonttotxt()
        TextBox1.Text = setfont & " , " & CStr(setfontsize)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Makes sure at least one of these four options is saved. chkspl and chksyou don't count,
        ' so with only those checked chkmov is still turned on.
        If chkasc.Checked = False And chkmov.Checked = False And chktani.Checked = False And chktsu.Checked = False Then
            chkmov.Checked = True
        End If

        ' Saving the running version here is what Load later shows in lblVer.
        ini.SetProfileString("Ver", "no", Application.ProductVersion)
        ini.SetProfileString("main", "fontfamily", setfont)
        ini.SetProfileInt("main", "fontsize", setfontsize)
        ini.SetProfileString("main", "heisa", CStr(chkmov.Checked))
        ini.SetProfileString("main", "heisa2", CStr(chkasc.Checked))
        ini.SetProfileString("main", "yuki", CStr(chkspl.Checked))
        ini.SetProfileString("main", "taniguchi", CStr(chktani.Checked))
        ini.SetProfileString("main", "tsuruya", CStr(chktsu.Checked))
        ini.SetProfileString("main", "syoushitsu", CStr(chksyou.Checked))
        ini.SetProfileString("main", "FadeOut", CStr(chkfade.Checked))
        Me.Close()
    End Sub

    Private Sub btnCan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCan.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Swaps the trailing underscore and space on each tick to make a blinking cursor.
        If flg = True Then
            Me.Text = "YUKI.N>また図書館へ_"
            flg = False
        Else
            Me.Text = "YUKI.N>また図書館へ "
            flg = True
        End If
    End Sub

    Private Sub lblVer_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVer.MouseHover

    End Sub

    Private Sub lblVer_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVer.MouseLeave

    End Sub
End Class

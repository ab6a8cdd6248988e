''' <summary>
''' Tests the settings form against a settings file that each test writes first. Loading must tick
''' each checkbox from its [main] key, show the font as "family , size" and take the version label
''' from [Ver]. OK must write every key back in a fixed order and stamp the program's own version.
''' Cancel must only hide the form. Each test shows a fresh form and then drives its private
''' handlers by reflection.
''' </summary>
Public Class FrmpropertyTests
    Inherits SettingsTest

    ''' <summary>
    ''' Finds the box by its private field name, so renaming a control breaks this lookup rather
    ''' than the assertion.
    ''' </summary>
    Private Shared Function Checked(ByVal frm As frmproperty, ByVal box As String) As Boolean
        Return DirectCast(GetMember(frm, box), CheckBox).Checked
    End Function

    <Fact>
    Public Sub LoadShowsWhatTheFileHolds()
        WriteSettings("[main]", "heisa=True", "heisa2=False", "yuki=True", "taniguchi=False", "tsuruya=True",
                      "syoushitsu=False", "FadeOut=True", "fontfamily=ＭＳ ゴシック", "fontsize= 12", "[Ver]", "no=1.2.3.4")
        Using frm As New frmproperty()
            frm.Show()
            ' The order pairs the keys with the boxes: heisa with chkmov, heisa2 with chkasc, yuki
            ' with chkspl, then taniguchi, tsuruya, syoushitsu and FadeOut.
            Assert.Equal({True, False, True, False, True, False, True},
                         {Checked(frm, "chkmov"), Checked(frm, "chkasc"), Checked(frm, "chkspl"), Checked(frm, "chktani"),
                          Checked(frm, "chktsu"), Checked(frm, "chksyou"), Checked(frm, "chkfade")})
            ' The space after "fontsize=" in the file still reads as 12.
            Assert.Equal("ＭＳ ゴシック , 12", DirectCast(GetMember(frm, "TextBox1"), TextBox).Text)
            Assert.Equal("Ver.1.2.3.4", DirectCast(GetMember(frm, "lblVer"), Label).Text)
        End Using
    End Sub

    ' The Application.ProductVersion that the program's own code sees.
    Private Shared ReadOnly ProgramVersion As String = GetType(frmproperty).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyInformationalVersionAttribute), False).Cast(Of Reflection.AssemblyInformationalVersionAttribute)().Single().InformationalVersion

    <Fact>
    Public Sub OkWritesEveryKeyAndTicksChkmovWhenNoSceneIsTicked()
        WriteSettings("[main]", "heisa=False", "heisa2=False", "yuki=False", "taniguchi=False", "tsuruya=False",
                      "syoushitsu=True", "FadeOut=False", "fontfamily=IPAGothic", "fontsize=16")
        Using frm As New frmproperty()
            frm.Show()
            ' With no [Ver] section in the file, the label falls back to zeros.
            Assert.Equal("Ver.0.0.0.0", DirectCast(GetMember(frm, "lblVer"), Label).Text)
            Raise(frm, "btnOK_Click")
        End Using
        ' heisa comes back True although the file had it False, because no scene box was ticked.
        ' The expected lines are joined with vbLf, fontsize is written as "= 16", and [Ver] is
        ' added with the assembly's informational version.
        Assert.Equal("[main]" & vbLf & "heisa=True" & vbLf & "heisa2=False" & vbLf & "yuki=False" & vbLf & "taniguchi=False" & vbLf &
                     "tsuruya=False" & vbLf & "syoushitsu=True" & vbLf & "FadeOut=False" & vbLf & "fontfamily=IPAGothic" & vbLf &
                     "fontsize= 16" & vbLf & "[Ver]" & vbLf & "no=" & ProgramVersion & vbLf, ReadSettings())
    End Sub

    <Fact>
    Public Sub CancelWritesNothing()
        WriteSettings("[main]", "heisa=False", "heisa2=False", "yuki=False", "taniguchi=False", "tsuruya=False",
                      "syoushitsu=False", "FadeOut=False", "fontfamily=IPAGothic", "fontsize=16")
        Dim before As String = ReadSettings()
        Using frm As New frmproperty()
            frm.Show()
            Raise(frm, "btnCan_Click")
            ' Cancel hides the form, and the file is then compared unchanged.
            Assert.False(frm.Visible)
        End Using
        Assert.Equal(before, ReadSettings())
    End Sub
End Class

''' <summary>
''' Tests IniFileHandler by itself on a temporary file named with a new GUID, which xUnit creates
''' again for each test instance. Sections and keys match without regard to case. A write replaces
''' the matching line in place and appends a new key at the end of its section, keeping comments and
''' other lines as they were. The typed readers fall back to their default only for a missing key.
''' </summary>
Public Class IniFileHandlerTests
    Private ReadOnly file As String = Path.Combine(Path.GetTempPath(), "yukin-ini-" & Guid.NewGuid().ToString("N") & ".ini")
    Private ReadOnly handler As New IniFileHandler(file, "DisconnectedPlace")

    <Fact>
    Public Sub WrittenValuesReadBackAndMissingKeysGiveTheDefault()
        IO.File.WriteAllLines(file, {"; kept", "[Main]", " Name = old ", "font = ＭＳ ゴシック"})
        handler.SetProfileString("main", "name", "Nagato Yuki")
        handler.SetProfileInt("main", "size", 42)
        handler.SetProfileString("main", "flag", CStr(True))

        Assert.Equal("Nagato Yuki", handler.GetProfileString("MAIN", "NAME", ""))
        ' The default indexer takes a section and a key, and an optional default as a third
        ' argument.
        Assert.Equal("ＭＳ ゴシック", handler("main", "font"))
        Assert.Equal(42, handler.GetProfileInt("main", "size", 0))
        Assert.True(handler.GetProfileBoolean("main", "flag", False))
        Assert.Equal("fallback", handler("main", "missing", "fallback"))
        Assert.Equal(7, handler.GetProfileInt("nosection", "size", 7))
        ' "name" is rewritten in place with the written key's case and no padding, the untouched
        ' "font" line keeps its spaces, and integers are written as "= 42".
        Assert.Equal({"; kept", "[Main]", "name=Nagato Yuki", "font = ＭＳ ゴシック", "size= 42", "flag=True"}, IO.File.ReadAllLines(file))
    End Sub

    <Fact>
    Public Sub BooleanIsTrueOnlyForTrueOneOrYes()
        IO.File.WriteAllLines(file, {"[main]", "a=true", "b=1", "c=Yes", "d=ON", "e="})
        Assert.True(handler.GetProfileBoolean("main", "a", False))
        Assert.True(handler.GetProfileBoolean("main", "b", False))
        Assert.True(handler.GetProfileBoolean("main", "c", False))
        ' Only true, 1 or yes count as True; "ON" and an empty value give False even with a True
        ' default.
        Assert.False(handler.GetProfileBoolean("main", "d", True))
        Assert.False(handler.GetProfileBoolean("main", "e", True))
        Assert.True(handler.GetProfileBoolean("main", "missing", True))
    End Sub

    <Fact>
    Public Sub IntReadsLeadingDigitsOnly()
        IO.File.WriteAllLines(file, {"[main]", "a=12abc", "b=abc", "c=-5"})
        ' "12abc" gives 12, but "abc" and "-5" give 0 rather than the default, because a leading
        ' minus sign is not read as a digit.
        Assert.Equal(12, handler.GetProfileInt("main", "a", 9))
        Assert.Equal(0, handler.GetProfileInt("main", "b", 9))
        Assert.Equal(0, handler.GetProfileInt("main", "c", 9))
    End Sub

    <Fact>
    Public Sub ColorFallsBackOnTextItCannotParse()
        IO.File.WriteAllLines(file, {"[main]", "good=#FF0000", "bad=notacolor"})
        ' Compared through ToArgb because Color equality also compares the name, not just the
        ' value.
        Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), handler.GetProfileColor("main", "good", Color.Blue).ToArgb())
        Assert.Equal(Color.Blue, handler.GetProfileColor("main", "bad", Color.Blue))
        Assert.Equal(Color.Green.ToArgb(), handler.GetProfileColor("main", "missing", Color.Green).ToArgb())
    End Sub
End Class

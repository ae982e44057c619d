Imports System.IO

Public Class IniFileTests

    Private Function NewIni(ByVal ParamArray lines() As String) As String
        ' GetTempFileName creates an empty file, which WriteAllLines then overwrites.
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    <Fact>
    Public Sub ReadIniTakesTheKeyOfTheNamedSectionOnly()
        ' The other section's flag=7 must be skipped, and the spaces in "flag = 1" are trimmed
        ' away.
        Dim file As String = NewIni("[other]", "flag=7", "[showflag]", "; note", "flag = 1")
        Assert.Equal("1", ReadIni(file, "showflag", "flag"))
        Assert.Equal("", ReadIni(file, "showflag", "size"))
        Assert.Equal("", ReadIni(file, "missing", "flag"))
    End Sub

    <Fact>
    Public Sub WriteIniReplacesInPlaceAndAddsWhatIsMissing()
        Dim file As String = NewIni("[showflag]", "flag=0", "; kept", "", "[other]", "flag=7")
        ' The Integer 1 is converted to the String "1".
        WriteIni(file, "showflag", "flag", 1)
        WriteIni(file, "showflag", "size", "2")
        WriteIni(file, "added", "key", "3")
        ' size=2 lands after "; kept" but before the blank line, and [added] goes at the end.
        Assert.Equal({"[showflag]", "flag=1", "; kept", "size=2", "", "[other]", "flag=7", "[added]", "key=3"}, IO.File.ReadAllLines(file))
    End Sub
End Class

' InfoDeskControl's OIScript: phone number formatting, the licence check and the error box with its log.
Imports InfoDeskControl

Public Class InfoDeskControlTests
    ''' <summary>
    ''' Builds a script with area code 030 and country code +49. The brackets argument decides
    ''' whether the formatted area code is wrapped in parentheses. The log path is set so the error
    ''' tests can read the log back.
    ''' </summary>
    Private Shared Function Script(ByVal brackets As Boolean) As OIScript
        Dim s As New OIScript With {.Vorwahl = "030", .VorwahlLand = "+49", .KlammernVorwahl = brackets}
        s.PathFehlerLog = Path.Combine(Ui.TempFolder(), "Fehler.log")
        Return s
    End Function

    <Fact>
    Public Sub FormatsNumbersWithBrackets()
        Dim s = Script(True)
        ' The expected outputs show four rules: the leading 0 of the area code is dropped, a bare
        ' number gets 030, the prefix 0049 is read as +49, and the subscriber digits are split
        ' into pairs, so 123456 becomes 12 34 56.
        Assert.Equal("+49 (30) 12 34 56", s.Format_Nr("030 123456"))
        Assert.Equal("+49 (30) 12 34 56", s.Format_Nr("123456"))
        Assert.Equal("+49 (30) 12 34 56", s.Format_Nr("0049 30 123456"))
        ' A number that already starts with + is expected back unchanged, with no pairing and no
        ' brackets.
        Assert.Equal("+49 30 123456", s.Format_Nr("+49 30 123456"))
    End Sub

    <Fact>
    Public Sub FormatsNumbersWithoutBrackets()
        Dim s = Script(False)
        Assert.Equal("+49 30 12 34 56", s.Format_Nr("030 123456"))
        Assert.Equal("+49 30 12 34 56", s.Format_Nr("123456"))
        Assert.Equal("+49 30 12 34 56", s.Format_Nr("0049 30 123456"))
    End Sub

    <Fact>
    Public Sub MalformedNumberShowsTheErrorBoxAndWritesTheLog()
        Dim s = Script(True)
        Dim log = Path.Combine(Ui.TempFolder(), "Fehler.log")
        s.PathFehlerLog = log
        Dim result As String = "unset"
        ' The input has no space between the area code and the number, so formatting is expected
        ' to fail. The result starts as "unset", so a Nothing result proves the call assigned it.
        ' Error 930 must appear both in the shown message and in the log.
        Ui.Run(Sub() result = s.Format_Nr("+49 30123456"), DialogResult.OK)
        Assert.Null(result)
        Assert.Contains("Fehler 930", Ui.Messages.Single())
        Assert.Contains("Fehler 930", File.ReadAllText(log))
    End Sub

    <Fact>
    Public Sub LicenceCheckRefusesAnInvalidCode()
        Dim s = Script(True)
        Dim log = Path.Combine(Ui.TempFolder(), "Fehler.log")
        s.PathFehlerLog = log
        Dim ok As Boolean = True
        ' The first code has the right shape but is refused and logged as invalid. The code "abc"
        ' instead fails the check itself, and is reported as an error in checking rather than as
        ' an invalid code. The variable ok starts True, so each False proves the call returned.
        Ui.Run(Sub() ok = s.checkLc("1234567890-12345678-1", "Test GmbH"), DialogResult.OK)
        Assert.False(ok)
        Assert.Contains("Lizenzcode ungültig", File.ReadAllText(log))
        Ui.Run(Sub() ok = s.checkLc("abc", "Test GmbH"), DialogResult.OK)
        Assert.False(ok)
        Assert.Contains("Fehler beim Prüfen der Lizenz", Ui.Messages.Single())
    End Sub
End Class

' Formats phone numbers the way the add-in does, then checks a licence when one is given:
'   Example.exe [Lizenzcode Lizenzname]
Imports InfoDeskControl

Module Program
    Sub Main(ByVal args() As String)
        Dim script As New OIScript With {.Vorwahl = "030", .VorwahlLand = "+49", .KlammernVorwahl = True}
        script.PathFehlerLog = IO.Path.Combine(IO.Path.GetTempPath(), "Fehler.log")
        For Each number In {"030 1234567", "1234567", "0049 89 987654", "+49 40 112233"}
            Console.WriteLine("{0,-16} -> {1}", number, script.Format_Nr(number))
        Next
        script.KlammernVorwahl = False
        script.Vorwahl = "030"
        Console.WriteLine("{0,-16} -> {1}", "030 1234567", script.Format_Nr("030 1234567"))

        If args.Length >= 2 Then
            Console.WriteLine("Lizenz gültig: {0}", script.checkLc(args(0), args(1)))
        End If
    End Sub
End Module

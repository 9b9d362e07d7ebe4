'##############################################################
'#  Projekt           : OIScript
'#  Name              : OIScript.vb
'#  Beschreibung      : Modul für Lizenzierung und Telefon-Format
'##############################################################

Imports System.IO

''' <summary>
''' Decodes a license string into a user count, an expiry month and year and up to six module flags,
''' and formats phone and fax numbers from a set area and country prefix, all exposed as a COM
''' class. checkLc must run before checkLcU, because checkLc leaves dblLizenzUser as an intermediate
''' value that checkLcU converts in place into the final user count. The Module properties read
''' flags that CheckModule sets through GetModule during checkLc. Format_Nr needs Vorwahl,
''' VorwahlLand and KlammernVorwahl set first. Most failures go through Ausgabe_Fehler_Box, which
''' shows a message box and appends to the log path set by PathFehlerLog.
''' </summary>
<ComClass(OIScript.ClassId, OIScript.InterfaceId, OIScript.EventsId)> _
Public Class OIScript

#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "CE60A100-9055-4E6B-B59D-FA74D701986F"
    Public Const InterfaceId As String = "29FD385C-0156-48B6-A6AC-2E7E03DDC267"
    Public Const EventsId As String = "19DD2732-73F2-490C-90F9-68DC6FCB32E1"
#End Region

#Region "Declaration"
    ''' <summary>
    ''' Holds three successive values: the raw number cut from the license, then that number divided
    ''' by the character-code sum in checkLc, then the final count written back by checkLcU.
    ''' </summary>
    Private dblLizenzUser As Double
    ''' <summary>
    ''' Scratch fields for the last error number and text, handed to Ausgabe_Fehler_Box; the number
    ''' is declared String but assigned integers by implicit conversion.
    ''' </summary>
    Private strLizenzMonat, strLizenzJahr, eigene_Fehler_Nummer, eigener_Fehler_Text As String
    Private strPathFehlerLog As String
    ''' <summary>
    ''' Format_Nr overwrites strVorwahl with the combined country and area prefix, so after the
    ''' first format call it no longer holds the value that was set.
    ''' </summary>
    Private strVorwahl, strVorwahlLand As String
    ''' <summary>
    ''' bVorwahlGeaendert tells Format_Nr to rebuild strVorwahl once; KlammernVorwahl does not set
    ''' it, so changing only the bracket style leaves an already built prefix as it is.
    ''' </summary>
    Private bKlammernVorwahl, bVorwahlGeaendert As Boolean
    ''' <summary>
    ''' The member values equal the entries of arrModules in CheckModule and GetModule, and 64
    ''' matches the value checkLc treats as "no modules".
    ''' </summary>
    Private Enum OIModule
        NoModule = 64
        Module1 = 32
        Module2 = 16
        Module3 = 8
        Module4 = 4
        Module5 = 2
        Module6 = 1
    End Enum
    ''' <summary>
    ''' These flags are only ever set to True and never cleared, so a second checkLc on the same
    ''' instance adds to the modules enabled by the first.
    ''' </summary>
    Private blnModule1 As Boolean = False
    Private blnModule2 As Boolean = False
    Private blnModule3 As Boolean = False
    Private blnModule4 As Boolean = False
    Private blnModule5 As Boolean = False
    Private blnModule6 As Boolean = False
#End Region

#Region "Property"

#Region "Lizenzierung"
    Public ReadOnly Property Module1() As Boolean
        Get
            Module1 = blnModule1
        End Get
    End Property
    Public ReadOnly Property Module2() As Boolean
        Get
            Module2 = blnModule2
        End Get
    End Property
    Public ReadOnly Property Module3() As Boolean
        Get
            Module3 = blnModule3
        End Get
    End Property
    Public ReadOnly Property Module4() As Boolean
        Get
            Module4 = blnModule4
        End Get
    End Property
    Public ReadOnly Property Module5() As Boolean
        Get
            Module5 = blnModule5
        End Get
    End Property
    Public ReadOnly Property Module6() As Boolean
        Get
            Module6 = blnModule6
        End Get
    End Property

    ''' <summary>
    ''' Must be set before any error is reported; with no usable path, File.AppendText fails and the
    ''' user gets a second box instead of a log entry.
    ''' </summary>
    Public WriteOnly Property PathFehlerLog() As String
        Set(ByVal Value As String)
            strPathFehlerLog = Value
        End Set
    End Property

    ''' <summary>
    ''' The value depends on which check has run: decoded number after checkLc, final user count
    ''' only after checkLcU.
    ''' </summary>
    Public ReadOnly Property LizenzUser() As Double
        Get
            LizenzUser = dblLizenzUser
        End Get
    End Property
    ''' <summary>
    ''' Set by checkLc from the decoded license; the text may hold a fractional number if the
    ''' encoded part is not an exact multiple.
    ''' </summary>
    Public ReadOnly Property LizenzMonat() As String
        Get
            LizenzMonat = strLizenzMonat
        End Get
    End Property
    Public ReadOnly Property LizenzJahr() As String
        Get
            LizenzJahr = strLizenzJahr
        End Get
    End Property
#End Region

#Region "Format Telefon(Fax)Nummer"
    ''' <summary>
    ''' Only stores the value and flags a rebuild; Format_Nr later strips one leading "0" and joins
    ''' it with VorwahlLand.
    ''' </summary>
    Public WriteOnly Property Vorwahl() As String
        Set(ByVal Value As String)
            bVorwahlGeaendert = True
            strVorwahl = ""
            strVorwahl = Value
        End Set
    End Property
    Public WriteOnly Property VorwahlLand() As String
        Set(ByVal Value As String)
            bVorwahlGeaendert = True
            strVorwahlLand = ""
            strVorwahlLand = Value
        End Set
    End Property
    Public WriteOnly Property KlammernVorwahl() As Boolean
        Set(ByVal Value As Boolean)
            bKlammernVorwahl = Value
        End Set
    End Property
#End Region

#End Region

#Region "Method"

#Region "Lizenzierung"
    ''' <summary>
    ''' Returns True when the license decodes to a month and year not yet past, and False when it is
    ''' too short, out of range, expired or fails to parse. Only the too-short case returns without
    ''' a message box. A license expiring this month still returns True after a warning.
    ''' </summary>
    Public Function checkLc(ByVal Lizenz As String, ByVal LizenzString As String) As Boolean
        Dim strJahr, strMon As String
        Dim lngJahr, icounter As Integer
        Dim dblMod, dblRest As String
        Dim i As Integer
        eigene_Fehler_Nummer = 5
        eigener_Fehler_Text = "Lizenzcode ungültig !  Bitte wenden Sie sich an den Hersteller" + vbCrLf + _
            "E-Mail: support@vendor.example  / Tel: +49 (30) 000 000 - 00"
        Try
            ' Userzahl rauslesen
            dblLizenzUser = CDbl(Right(Lizenz, Len(Lizenz) - 20))
            ' Cuts at the last hyphen, dropping the user part; with no hyphen, InStrRev returns 0,
            ' Left gets -1 and the Catch block reports the failure.
            Lizenz = Left(Lizenz, InStrRev(Lizenz, "-") - 1)
            If Len(Lizenz) < 19 Then
                checkLc = False
                Exit Function
            End If
            ' dblMod is a String that sums the character codes of LizenzString through CDbl; that
            ' sum divides the user number, so the same license gives a different count for a
            ' different LizenzString.
            dblMod = 0
            For i = 1 To Len(LizenzString)
                dblMod = CDbl(dblMod) + Asc(Mid(LizenzString, i, 1))
            Next
            dblLizenzUser = dblLizenzUser / CDbl(dblMod)

            'Module aktivieren
            For i = 1 To 3
                icounter = icounter + Asc(Mid(LizenzString, i, 1))
            Next
            ' Six digits are built from characters 17–19 followed by characters 1–3 of the
            ' remaining code, then divided by 15 and by icounter and rounded by CInt. Example:
            ' digits 270000 with icounter 300 give 270000/15 = 18000, then 18000/300 = 60, which
            ' CheckModule splits as 32+16+8+4.
            dblRest = Lizenz.Substring(16, 3) + Lizenz.Substring(0, 3)
            dblRest = CInt(CDbl(dblRest) / 15 / CInt(icounter))
            ' 64 means no modules and skips the search; any other value is passed on, and values
            ' no sum of entries can reach leave all flags unchanged.
            If CDbl(dblRest) <> 64 Then
                CheckModule(CStr(dblRest))
            End If

            ' Removes the three characters at each end used for the modules, leaving a month part
            ' and a year part split by the first remaining hyphen.
            Lizenz = Left(Lizenz, Len(Lizenz) - 3)
            Lizenz = Right(Lizenz, Len(Lizenz) - 3)
            lngJahr = 0
            strLizenzMonat = ""
            strLizenzJahr = ""
            lngJahr = InStr(Lizenz, "-")
            ' Month is the left part / 1993 − 16, year is the right part / 1993 − 2; for example a
            ' left part of 33881 gives 17 − 16 = 1.
            strLizenzMonat = CStr((CDbl(Left(Lizenz, lngJahr - 1)) / 1993) - 16)
            strLizenzJahr = CStr((CDbl(Mid(Lizenz, lngJahr + 1)) / 1993) - 2)
            ' Reads characters 4–5 of today's short date as the month and everything from
            ' character 7 as the year, which fits a day-first layout such as 05.03.2009. Other
            ' layouts read the wrong parts or fail in CDbl.
            strMon = Left(Right(CStr(Today), Len(CStr(Today)) - 3) _
                 , 2)
            strJahr = Right(CStr(Today), Len(CStr(Today)) - 6)
            If Len(strJahr) = 2 Then
                strJahr = "20" & strJahr
            End If
            ' Only years 2000 to 2010 and months 1 to 12 are accepted.
            If CDbl(strLizenzJahr) < 2000 Or CDbl(strLizenzJahr) > 2010 Or CDbl(strLizenzMonat) < 1 Or CDbl(strLizenzMonat) > 12 Then
                Ausgabe_Fehler_Box(eigene_Fehler_Nummer, eigener_Fehler_Text)
                checkLc = False
                Exit Function
            End If
            ' Expired when the current year is later, or the year is the same and the current
            ' month is later; the same month only warns with number 6 and continues to return
            ' True.
            If CDbl(strJahr) > CDbl(strLizenzJahr) Then
                Ausgabe_Fehler_Box(eigene_Fehler_Nummer, eigener_Fehler_Text)
                checkLc = False
                Exit Function
            ElseIf CDbl(strJahr) = CDbl(strLizenzJahr) Then
                If CDbl(strMon) > CDbl(strLizenzMonat) Then
                    Ausgabe_Fehler_Box(eigene_Fehler_Nummer, eigener_Fehler_Text)
                    checkLc = False
                    Exit Function
                ElseIf CDbl(strMon) = CDbl(strLizenzMonat) Then
                    eigene_Fehler_Nummer = 6
                    eigener_Fehler_Text = "Die Lizenz wird zum Monatsende ablaufen, bitte wenden Sie sich an den Hersteller" + vbCrLf + _
                        "E-Mail: support@vendor.example  / Tel: +49 (30) 000 000 - 00"
                    Ausgabe_Fehler_Box(eigene_Fehler_Nummer, eigener_Fehler_Text)
                End If
            End If
        Catch objError As Exception
            MessageBox.Show("Fehler beim Prüfen der Lizenz! Bitte wenden Sie sich an den Hersteller" + vbCrLf + _
            "E-Mail: support@vendor.example  / Tel: +49 (30) 000 000 - 00", "Outlook Infodesk", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            checkLc = False
            Exit Function
        End Try
        checkLc = True
    End Function

    ''' <summary>
    ''' Searches depth-first for up to six entries of arrModules, repeats allowed, whose sum equals
    ''' strModule, and enables each module used. Example: 48 tries 32 first, then 32+32 and its
    ''' deeper combinations, which all fail, then matches 32+16 and sets Module1 and Module2. 96
    ''' matches 32+32+32 and sets only Module1. Zero or negative values never match.
    ''' </summary>
    Private Sub CheckModule(ByVal strModule As String)
        Dim iIndex1, iIndex2, iIndex3, iIndex4, iIndex5, iIndex6 As Integer
        Dim arrModules() As Integer = New Integer() {32, 16, 8, 4, 2, 1}
        For iIndex1 = 0 To arrModules.GetUpperBound(0)
            If CDbl(strModule) - arrModules(iIndex1) = 0 Then
                GetModule(iIndex1)
                Exit For
            Else
                For iIndex2 = 0 To arrModules.GetUpperBound(0)
                    If CDbl(strModule) - arrModules(iIndex1) - arrModules(iIndex2) = 0 Then
                        GetModule(iIndex1)
                        GetModule(iIndex2)
                        Exit Sub
                    Else
                        For iIndex3 = 0 To arrModules.GetUpperBound(0)
                            If CDbl(strModule) - arrModules(iIndex1) - arrModules(iIndex2) - arrModules(iIndex3) = 0 Then
                                GetModule(iIndex1)
                                GetModule(iIndex2)
                                GetModule(iIndex3)
                                Exit Sub
                            Else
                                For iIndex4 = 0 To arrModules.GetUpperBound(0)
                                    If CDbl(strModule) - arrModules(iIndex1) - arrModules(iIndex2) - arrModules(iIndex3) - arrModules(iIndex4) = 0 Then
                                        GetModule(iIndex1)
                                        GetModule(iIndex2)
                                        GetModule(iIndex3)
                                        GetModule(iIndex4)
                                        Exit Sub
                                    Else
                                        For iIndex5 = 0 To arrModules.GetUpperBound(0)
                                            If CDbl(strModule) - arrModules(iIndex1) - arrModules(iIndex2) - arrModules(iIndex3) - arrModules(iIndex4) - arrModules(iIndex5) = 0 Then
                                                GetModule(iIndex1)
                                                GetModule(iIndex2)
                                                GetModule(iIndex3)
                                                GetModule(iIndex4)
                                                GetModule(iIndex5)
                                                Exit Sub
                                            Else
                                                For iIndex6 = 0 To arrModules.GetUpperBound(0)
                                                    If CDbl(strModule) - arrModules(iIndex1) - arrModules(iIndex2) - arrModules(iIndex3) - arrModules(iIndex4) - arrModules(iIndex5) - arrModules(iIndex6) = 0 Then
                                                        GetModule(iIndex1)
                                                        GetModule(iIndex2)
                                                        GetModule(iIndex3)
                                                        GetModule(iIndex4)
                                                        GetModule(iIndex5)
                                                        GetModule(iIndex6)
                                                        Exit Sub
                                                    End If
                                                Next iIndex6
                                            End If
                                        Next iIndex5
                                    End If
                                Next iIndex4
                            End If
                        Next iIndex3
                    End If
                Next iIndex2
            End If
        Next iIndex1
    End Sub

    ''' <summary>
    ''' Maps an index into the same six-entry table to its flag, so index 0 (32) sets Module1 and
    ''' index 5 (1) sets Module6.
    ''' </summary>
    Private Sub GetModule(ByVal i As Integer)
        Dim arrModules() As Integer = New Integer() {32, 16, 8, 4, 2, 1}
        Select Case arrModules(i)
            Case 32
                blnModule1 = True
            Case 16
                blnModule2 = True
            Case 8
                blnModule3 = True
            Case 4
                blnModule4 = True
            Case 2
                blnModule5 = True
            Case 1
                blnModule6 = True
        End Select
    End Sub

    ''' <summary>
    ''' Turns the intermediate number left by checkLc into the user count and stores it back in
    ''' dblLizenzUser, so a second call converts it again. The count must be between 0 and 500 and
    ''' its text no longer than three characters, which rejects most fractional results.
    ''' LizenzUserList, the number of users in use, must not exceed the count; it is passed ByRef
    ''' but only read.
    ''' </summary>
    Public Function checkLcU(ByRef LizenzUserList As Double) As Boolean
        'DouleCheck Include User
        Try
            ' Example: an intermediate 41855 gives (41855 − 1995) / 1993 = 20, then 20 − 16 = 4
            ' users.
            dblLizenzUser = ((dblLizenzUser - 1993 - 2) / 1993) - 16
            If dblLizenzUser < 0 Or dblLizenzUser > 500 Or Len(CStr(dblLizenzUser)) > 3 Then
                eigene_Fehler_Nummer = 7
                eigener_Fehler_Text = "Anzahl Userlizenzen ungültig, bitte wenden Sie sich an den Hersteller" + vbCrLf + _
                    "E-Mail: support@vendor.example  / Tel: +49 (30) 000 000 - 00"
                Ausgabe_Fehler_Box(eigene_Fehler_Nummer, eigener_Fehler_Text)
                checkLcU = False
                Exit Function
            ElseIf LizenzUserList > dblLizenzUser Then
                eigene_Fehler_Nummer = 8
                eigener_Fehler_Text = "Anzahl Userlizenzen überschritten, bitte verringern Sie die Einträge in den " + vbCrLf + _
                    "Stammdaten (Zuständige Person) oder wenden Sie sich an den Hersteller" + vbCrLf + _
                    "E-Mail: support@vendor.example  / Tel: +49 (30) 000 000 - 00"
                Ausgabe_Fehler_Box(eigene_Fehler_Nummer, eigener_Fehler_Text)
                checkLcU = False
                Exit Function
            End If
        Catch ex As Exception
            ' Any exception here, for example from an unconverted value, is reported as error 10
            ' and returns False.
            eigene_Fehler_Nummer = 10
            eigener_Fehler_Text = "Fehler bei der Ermittlung der Netzlizenzen aufgetreten (OIScript)"
            Ausgabe_Fehler_Box(eigene_Fehler_Nummer, eigener_Fehler_Text)
            checkLcU = False
            Exit Function
        End Try
        checkLcU = True
    End Function

#End Region

#Region "Format Telefon(Fax)Nummer"
    '########################################################################
    '
    '  <-------------------------------------------> '
    '                      Format_Nr()
    ' <---------------------------------------------> '
    '
    '  Argument  Wert/Kommentar: '
    '  Number - String der Nummer im unformatierten Zustand übergibt.
    '########################################################################
    Public Function Format_Nr(ByVal Number As String) As String
        ' On the first call after a prefix setter, removes the area code's leading "0" and joins
        ' it with the country prefix. For example, "+49" with "030" becomes "+49 (30)" with
        ' brackets or "+49 30" without; later calls reuse that result.
        If bVorwahlGeaendert = True Then
            If Mid(strVorwahl, 1, 1) = "0" Then
                strVorwahl = Replace(strVorwahl, "0", "", 1, 1)
            End If
            If strVorwahl <> "" And bKlammernVorwahl = True Then
                strVorwahl = strVorwahlLand & " (" & strVorwahl & ")"
            End If
            If strVorwahl <> "" And bKlammernVorwahl = False Then
                strVorwahl = strVorwahlLand & " " & strVorwahl
            End If
            bVorwahlGeaendert = False
        End If
        ' And binds tighter than Or, so blank input is always returned unchanged, as is a "+"
        ' number with a space at or after position 5. For example, "+49 30 123" has its second
        ' space at 7 and passes through as it is.
        If InStr(1, Number, " ") > 0 And InStr(5, Number, " ") > 0 And Mid(Number, 1, 1) = "+" Or Trim(Number) = "" Then
            Format_Nr = Number
        Else
            Try
                ' Hyphens, slashes and brackets become spaces so the branches below can split the
                ' parts on spaces alone.
                Number = Replace(Number, "-", " ")
                Number = Replace(Number, "/", " ")
                Number = Replace(Number, "(", " ")
                Number = Replace(Number, ")", " ")
                Number = Trim(Number)
                ' Everything after the first character must be digits once spaces are gone.
                ' Otherwise the user is prompted and the result is left unassigned, so the
                ' function returns Nothing, while the two cases below return the input unchanged.
                If Not IsNumeric(Replace(Mid(Number, 2), " ", "")) Then
                    MsgBox("Bitte geben Sie eine Telefon(Fax)nummer ein! Trennen Sie die strVorwahl " & vbCrLf & _
                    "und die Telefon(Fax)nummer mit einem Leerzeichen! " & vbCr & vbCrLf & "z.B.: 030 123456", MsgBoxStyle.Exclamation, "Outlook Infodesk")
                    Exit Function
                ElseIf InStr(Number, " ") = 0 And Mid(Number, 1, 1) = "+" Then
                    MsgBox("Bitte geben Sie eine Telefon(Fax)nummer ein! Trennen Sie die strVorwahl " & vbCrLf & _
                        "und die Telefon(Fax)nummer mit einem Leerzeichen! " & vbCr & vbCrLf & "z.B.: 030 123456", MsgBoxStyle.Exclamation, "Outlook Infodesk")
                    Format_Nr = Number
                    Exit Function
                ElseIf InStr(Number, " ") = 0 And Mid(Number, 1, 1) = 0 Then
                    MsgBox("Bitte geben Sie eine Telefon(Fax)nummer ein! Trennen Sie die strVorwahl " & vbCrLf & _
                        "und die Telefon(Fax)nummer mit einem Leerzeichen! " & vbCr & vbCrLf & "z.B.: 030 123456", MsgBoxStyle.Exclamation, "Outlook Infodesk")
                    Format_Nr = Number
                    Exit Function
                End If
                ' Handles three shapes at fixed positions: "+CC AREA rest", "0AREA rest" and "00CC
                ' AREA rest". The positions fit a two-digit country code and a two-digit area
                ' code. Example: "+49 30 123456" gives "+49 (30) 12 34 56".
                If bKlammernVorwahl = True Then
                    If Mid(Number, 1, 1) = "+" Then
                        Number = Left(Number, InStr(Number, " ") - 1) + " (" + _
                        Trim(Mid(Number, InStr(4, Number, " "), InStr(7, Number, " ") - InStr(3, Number, " "))) + ")" & _
                        Format_Number(Mid(Number, InStr(7, Number, " ") + 1))
                    End If
                    ' A national number such as "030 123456" with VorwahlLand "+49" becomes "+49
                    ' (30) 12 34 56". Its result starts with the country prefix, so the "00" test
                    ' below no longer matches it.
                    If Mid(Number, 1, 1) = "0" And Mid(Number, 2, 1) <> "0" Then 'Ortsnetz -> Ländervorwahl (+49)
                        Number = strVorwahlLand & " (" & Mid(Number, 2, InStr(Number, " ") - 2) & ")" & _
                        Format_Number(Mid(Number, InStr(Number, " ") + 1))
                    End If
                    ' Example: "0049 30 123456" finds its spaces at 5 and 8 and becomes "+49 (30)
                    ' 12 34 56"; the test above skipped it because its second character is "0".
                    If Mid(Number, 1, 2) = "00" Then
                        Number = "+" & Mid(Number, 3, InStr(Number, " ") - 2) + "(" + _
                        Trim(Mid(Number, InStr(4, Number, " "), InStr(8, Number, " ") - InStr(4, Number, " "))) + ")" & _
                        Format_Number(Mid(Number, InStr(8, Number, " ") + 1))
                    End If
                End If
                ' Same shapes without brackets; in the "+" case the area part keeps its leading
                ' space, so "+49 30 123456" becomes "+49 30 12 34 56".
                If bKlammernVorwahl = False Then
                    If Mid(Number, 1, 1) = "+" Then
                        Number = Left(Number, InStr(Number, " ") - 1) + _
                        Mid(Number, InStr(4, Number, " "), InStr(7, Number, " ") - InStr(3, Number, " ")) & _
                        Format_Number(Mid(Number, InStr(7, Number, " ") + 1))
                    End If
                    If Mid(Number, 1, 1) = "0" And Mid(Number, 2, 1) <> "0" Then 'Ortsnetz -> Ländervorwahl
                        Number = strVorwahlLand & " " & Mid(Number, 2, InStr(Number, " ") - 2) & _
                        Format_Number(Mid(Number, InStr(Number, " ") + 1))
                    End If
                    If Mid(Number, 1, 2) = "00" Then
                        Number = "+" & Mid(Number, 3, InStr(Number, " ") - 2) + _
                        Trim(Mid(Number, InStr(4, Number, " "), InStr(8, Number, " ") - InStr(4, Number, " "))) & _
                        Format_Number(Mid(Number, InStr(8, Number, " ") + 1))
                    End If
                End If
                ' Drops a "0" directly after "(", as in "+49 (030)"; when there is no "(", InStr
                ' returns 0 and the test looks at the first character instead.
                If Mid(Number, InStr(Number, "(") + 1, 1) = "0" Then
                    Number = Left(Number, InStr(Number, " ") - 1) & " (" & Mid(Number, InStr(Number, "(") + 2)
                End If
                ' Drops a "0" right after the first space, as in "+49 030 …", so the area code
                ' appears without its national zero.
                If Mid(Number, InStr(Number, " ") + 1, 1) = "0" Then
                    Number = Left(Number, InStr(Number, " ") - 1) + _
                    " " + Mid(Number, InStr(Number, " ") + 2)
                End If
                ' Anything not starting with "+" or "0" counts as a local subscriber number and
                ' gets the prefix built above. For example, "123456" with prefix "+49 (30)"
                ' becomes "+49 (30) 12 34 56".
                If Mid(Number, 1, 1) <> "+" And Mid(Number, 1, 1) <> "0" Then
                    Number = strVorwahl & Format_Number(Number)
                End If
            Catch ex As Exception
                eigene_Fehler_Nummer = 930
                eigener_Fehler_Text = ex.Message + vbCrLf + "Fehler bei Formatierung Telefon(Fax)Nummer aufgetreten (Format_Nr)"
                Ausgabe_Fehler_Box(eigene_Fehler_Nummer, eigener_Fehler_Text)
                Exit Function
            End Try
            Format_Nr = Number
        End If
    End Function

    ''' <summary>
    ''' Removes all spaces, then writes the digits in pairs, each pair preceded by a space, so
    ''' "12345" becomes " 12 34 5". The leading space is why callers append the result directly.
    ''' With no digits, the result stays Nothing.
    ''' </summary>
    Private Function Format_Number(ByVal Number As String)
        Dim lnI As Short
        Dim strFormat As String
        Number = Trim(Replace(Number, " ", ""))
        For lnI = 0 To Len(Number) - 1
            If lnI Mod 2 = 0 Then
                strFormat = strFormat + " " + Mid(Number, lnI + 1, 1)
            Else
                strFormat = strFormat + Mid(Number, lnI + 1, 1)
            End If
        Next lnI
        Format_Number = strFormat
    End Function
#End Region

#Region "Fehlermeldung und Fehler schreiben"
    ''' <summary>
    ''' Shows the text in a critical box titled with "Fehler" and the number, then appends a
    ''' timestamped line to the log. The text already ends in CR LF and WriteLine adds another, so a
    ''' blank line follows each entry. The ByRef arguments are not changed, and the logged line is
    ''' returned even when writing fails.
    ''' </summary>
    Public Function Ausgabe_Fehler_Box(ByRef Nummer_eigene As String, ByRef Text_eigener As String) As String
        Dim strText As String = Text_eigener
        Dim Nummer1_eigene As String = "Fehler " & Nummer_eigene
        MsgBox(strText, MsgBoxStyle.Critical, "Outlook Infodesk : " & Nummer1_eigene)
        Dim FileWriter As TextWriter
        strText = Date.Now & " : " & strText & " : " & Nummer1_eigene
        strText = strText & Chr(13) & Chr(10)
        Try
            FileWriter = File.AppendText(strPathFehlerLog)
            FileWriter.WriteLine(strText)
            FileWriter.Close()
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + "Fehler beim Schreiben Fehler.log!")
        End Try
        Ausgabe_Fehler_Box = strText
    End Function

#End Region

#Region "Attachments Elemente löschen"
    ''' <summary>
    ''' Returns False only when File.Delete throws, which it does not do for a file that is already
    ''' missing. Any failure is logged as error 706.
    ''' </summary>
    Public Function AttDelete(ByVal Path As String) As Boolean
        Try
            File.Delete(Path)
        Catch objError As Exception
            eigene_Fehler_Nummer = 706
            eigener_Fehler_Text = objError.Message + vbCrLf + "Fehler beim Löschen der Datei " + Path
            Ausgabe_Fehler_Box(eigene_Fehler_Nummer, eigener_Fehler_Text)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "FoxDoc"
    ''' <summary>
    ''' When a template is given, copies it to strDocName first, then opens strDocName with its
    ''' associated program. Errors are shown in a box but not written to the log.
    ''' </summary>
    Public Sub StartDocument(Optional ByVal strTemplate As String = "", Optional ByVal strDocName As String = "")
        Try
            If strTemplate <> "" Then
                FileCopy(strTemplate, strDocName)
            End If
            System.Diagnostics.Process.Start(strDocName)
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & vbCrLf & "Fehler beim Öffnen eines Dokument's aufgetreten (OIScript.StartDocument()", MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region


#End Region

End Class

Imports System.IO
Imports Xunit

''' <summary>Jobs 1 to 11: start and end, help, about, languages, test mode, prompt, messages,
''' random numbers, the decoders, the working path and who and where one is.</summary>
Public Class Grundtests

    ''' <summary>
    ''' With no typed lines, Tippe still sends ENDE and j. The output must therefore hold the
    ''' greeting with its version once, and the closing question right after a prompt that ends in
    ''' the program's net48 folder.
    ''' </summary>
    <Fact>
    Public Sub Start_gruesst_und_endet_auf_ENDE_j()
        Dim Erg = Lauf.Tippe()
        Assert.Contains("Befehlßemmfännga, Außgahbe 0-3-11", Erg.Ausgabe)
        Assert.Contains("/net48/>Soll daßß Fennßta wirklich geschloßßn werdn? Ja (j) ohda nain (n)? ", Erg.Ausgabe)
    End Sub

    <Fact>
    Public Sub ENDE_mit_n_bleibt_und_andere_Antwort_wird_gemeldet()
        Dim Erg = Lauf.Tippe("ENDE", "n", "ENDE", "vielleicht")
        ' Splitting on the question text gives one piece more than there are matches. Three
        ' questions come from the first ENDE (answered n), the second ENDE (answered with an
        ' unknown word) and the ENDE that Tippe appends (answered j).
        Assert.Equal(3, Split(Erg.Ausgabe, "Soll daßß Fennßta wirklich").Length - 1)
        Assert.Contains("Dea follgnde Befehl ißß enntwehda falsch geschrihbm", Erg.Ausgabe)
        Assert.Contains("""vielleicht""", Erg.Ausgabe)
        ' With Beenden False, input ends right after ENDE, so the question meets end of input. The
        ' unknown-command message must follow it directly, and no exception text may appear on
        ' either stream.
        Dim Eingabeende = Lauf.Starte({"ENDE"}, Beenden:=False)
        Assert.Contains("Soll daßß Fennßta wirklich geschloßßn werdn? Ja (j) ohda nain (n)? Dea follgnde Befehl", Eingabeende.Ausgabe)
        Assert.DoesNotContain("Exception", Eingabeende.Roh & Eingabeende.Fehler)
    End Sub

    <Fact>
    Public Sub Ein_Befehl_von_aussen_laeuft_einmal_ohne_Gruss()
        ' A command passed as an argument runs once and the program ends without ENDE. ZZ alone
        ' must give exactly one digit and two line feeds, with no greeting and no prompt.
        Dim Erg = Lauf.Starte({}, "ZZ", Beenden:=False)
        Assert.Matches("^\d\n\n$", Erg.Ausgabe)
        Dim Ordner = Lauf.NeuerOrdner()
        Directory.CreateDirectory(Path.Combine(Ordner, "Probe", "Ordnung"))
        ' OZ gets an absolute path with two folder levels. The whole output must start with the
        ' listing header and end with the free-bytes line.
        Dim Pfad = Lauf.Starte({}, "OZ " & Ordner & "/Probe/Ordnung", Beenden:=False).Ausgabe
        Assert.Matches("^Anngezaikt amm: (.|\n)* Bytes frei\n+$", Pfad)
    End Sub

    <Fact>
    Public Sub Schalter_SPRACHE_DEUTSCH_und_KE()
        ' The language switch is stripped before the command runs, so the help of ZZ appears in
        ' the switched language. As a one-off outside command, it shows no greeting.
        Dim Deutsch = Lauf.Starte({}, "/SPRACHE=DEUTSCH ZZ /?", Beenden:=False)
        Assert.Contains("Die bevorzugte Sprache wurde umgeschaltet auf: Deutsch", Deutsch.Ausgabe)
        Assert.Contains("Mit dem Parameter /b oder /byte wird eine zufällige Byte-Zahl ausgegeben.", Deutsch.Ausgabe)
        Assert.DoesNotContain("Befehlsempfänger, Ausgabe", Deutsch.Ausgabe)
        ' /KE keeps the program running after the outside command: first the ZZ digit, then the
        ' greeting, then the typed WZ and the closing question.
        Dim Bleibt = Lauf.Starte({"WZ"}, "/KE ZZ")
        Assert.Matches("^\d\n\n(.|\n)*Befehlßemmfännga, Außgahbe(.|\n)*>Soll daßß", Bleibt.Ausgabe)
    End Sub

    <Fact>
    Public Sub HILLFE_zeigt_die_Uebersicht_und_HILLFE_CMD_die_des_Befehlsprozessors()
        ' The second assertion checks a line that belongs to the command processor's help listing,
        ' not to the program's own overview.
        Dim Erg = Lauf.Tippe("HILLFE", "HILLFE CMD")
        Assert.Contains("Hillfe" & vbTab & "Zaikt dihse [Kurz]Hillfe ann.", Erg.Ausgabe)
        Assert.Contains("Weitere Informationen zu einem bestimmten Befehl erhalten Sie mit HELP Befehlsname", Erg.Ausgabe)
    End Sub

    <Fact>
    Public Sub UEHBA_kurz_und_genau()
        ' The short form puts the licence span on the line after the version. /genau gives the
        ' padded version with its date and the licence on the next line.
        Dim Erg = Lauf.Tippe("ÜHBA", "ÜHBA /genau")
        Assert.Contains("Befehlßemmfännga, Außgahbe 0-3-11" & vbLf & "gemainfrai 2012-2018", Erg.Ausgabe)
        Assert.Contains("Befehlßemmfännga, Außgahbe 0-0003-0011 (7.7.2018)" & vbLf & "Ealaubnißß: gemainfrai", Erg.Ausgabe)
    End Sub

    <Fact>
    Public Sub SCHBR_Deutsch_und_SCHBRN()
        ' SCHBRN lists the supported languages as a quoted enumeration. After the switch, SCHBR
        ' with no argument reports the current language, and the closing question appended by
        ' Tippe must already use it.
        Dim Erg = Lauf.Tippe("SCHBRN", "SCHBR Deutsch", "SCHBR")
        Assert.Contains("Aufzählunnk ""Unntaschdüttße Schbrahckn"":" & vbLf & " ""Doitsch""" & vbLf & " ""Deutsch""", Erg.Ausgabe)
        Assert.Contains("Die bevorzugte Sprache wurde umgeschaltet auf: Deutsch", Erg.Ausgabe)
        Assert.Contains("Die bevorzugte Sprache ist: Deutsch", Erg.Ausgabe)
        Assert.Contains("Soll das Fenster wirklich geschlossen werden?", Erg.Ausgabe)
    End Sub

    <Fact>
    Public Sub PRUEHFN_schaltet_hin_und_her_und_ann_auss()
        ' With no argument, PRÜHFN toggles, so two calls give on then off. The explicit ann and
        ' auß repeat that order, and the regex demands all four states in sequence.
        Dim Erg = Lauf.Tippe("PRÜHFN", "PRÜHFN", "PRÜHFN ann", "PRÜHFN auß")
        Assert.Matches("anngeschalltett \(ann\)(.|\n)*appgeschalltett \(auß\)(.|\n)*anngeschalltett \(ann\)(.|\n)*appgeschalltett \(auß\)", Erg.Ausgabe)
    End Sub

    <Fact>
    Public Sub MELLDUNNK_schaltet_die_Befehlszeile_und_waehlt_ihre_Form()
        ' Two plain calls turn messages off and back on. The second assertion pins the exact
        ' prompt text around MELLDN a after "= 0", and after "= 2", so any change to either prompt
        ' form shows here.
        Dim Erg = Lauf.Tippe("MELLDUNNK", "MELLDUNNK", "MELLDUNNK = 0", "MELLDN a", "MELLDUNNK = 2", "MELLDUNNK /?")
        Assert.Contains("Melldunngn sinnt appgeschalltett (auß)." & vbLf & vbLf & "Melldunngn sinnt anngeschalltett (ann).", Erg.Ausgabe)
        Assert.Contains("/>>a" & vbLf & ">" & Lauf.Programmordner & ">Follgnde Schallta sinnt möhglich:", Erg.Ausgabe)
    End Sub

    <Fact>
    Public Sub MELLDN_und_ECHO_geben_den_Text_aus()
        ' Both commands must print their text directly after the prompt's ">" and end the line
        ' with a line feed.
        Dim Erg = Lauf.Tippe("MELLDN Hallo Welt", "ECHO Tschüß")
        Assert.Contains(">Hallo Welt" & vbLf, Erg.Ausgabe)
        Assert.Contains(">Tschüß" & vbLf, Erg.Ausgabe)
    End Sub

    <Fact>
    Public Sub ZZ_gibt_Zufallszahlen_im_Bereich()
        ' Every line holding a prompt carries a ">". The text after the last ">" is that command's
        ' output, in the order of the four ZZ calls.
        Dim Zeilen = Split(Lauf.Tippe("ZZ", "ZZ /B", "ZZ /F", "ZZ /?").Ausgabe, vbLf)
        Dim Zahlen = Zeilen.Where(Function(Z) Z.Contains(">")).Select(Function(Z) Z.Substring(Z.LastIndexOf(">") + 1)).ToArray()
        Assert.InRange(CInt(Zahlen(0)), 0, 9)
        Assert.InRange(CInt(Zahlen(1)), 0, 255)
        ' The fraction may print with a comma depending on culture, so it is normalised before
        ' invariant parsing. The range 0 to 1 includes both ends.
        Assert.InRange(Double.Parse(Zahlen(2).Replace(",", "."), Globalization.CultureInfo.InvariantCulture), 0.0, 1.0)
        ' The fourth value is the first line of the ZZ /? help, not a number.
        Assert.StartsWith("Gewöhnliche Außgahbe", Zahlen(3))
    End Sub

    <Fact>
    Public Sub UEHBASETTSSE_UTF8_ISO_und_Tafeln()
        ' The first input is percent-encoded UTF-8. The second is =XX codes read as ISO 8859-1 via
        ' /ISO, and its trailing text must come out unchanged. /? lists the code tables, checked
        ' by one entry from each.
        Dim Erg = Lauf.Tippe("ÜHBASETTßE Gr%C3%BC%C3%9Fe%21", "ÜHBASETTßE Gr=FC=DFe /ISO", "ÜHBASETTßE /?")
        Assert.Contains(">Grüße!" & vbLf, Erg.Ausgabe)
        Assert.Contains(">Grüße" & vbLf, Erg.Ausgabe)
        Assert.Contains("""=FC"" = ""ü""", Erg.Ausgabe)
        Assert.Contains("   ""%C3%BC"" = ""ü""", Erg.Ausgabe)
    End Sub

    <Fact>
    Public Sub WZ_zeigt_den_Programmordner()
        ' WZ must print the program's build folder, not the temporary working folder that Starte
        ' runs in.
        Assert.Contains(">" & Lauf.Programmordner & vbLf, Lauf.Tippe("WZ").Ausgabe)
    End Sub

    <Fact>
    Public Sub WEHK_ZUJE_ANNWENNDUNNK_WEJA_BINN_ICH_WOH_BINN_ICH()
        ' Starte sets USERNAME and COMPUTERNAME, so the user and computer lines are fixed values
        ' that can be compared exactly.
        Dim Erg = Lauf.Tippe("WEHK_ZUJE_ANNWENNDUNNK", "WEJA_BINN_ICH", "WOH_BINN_ICH")
        Assert.Contains(">" & Lauf.Programmordner & vbLf, Erg.Ausgabe)
        Assert.Contains(">" & Lauf.Nutzer & vbLf, Erg.Ausgabe)
        Assert.Contains(">" & Lauf.Rechner & vbLf, Erg.Ausgabe)
    End Sub

End Class

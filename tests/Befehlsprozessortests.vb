Imports System.IO
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>The jobs that run through the command processor stand-in (stubs/Windows/System32/Cmd.exe).</summary>
Public Class Befehlsprozessortests

    <Fact>
    Public Sub GET_zeigt_den_Umgebungswert_und_ohne_Namen_die_Hilfe()
        ' GET with a name shows that variable's value, and GET alone shows the help text. Both
        ' outputs are checked in one run.
        Dim Erg = Lauf.Tippe("GET PATH", "GET")
        ' PATH must begin with the stubs System32 folder under the test root, followed directly by
        ' the ":" separator.
        Assert.Contains(">" & Lauf.Wurzel & "/stubs/Windows/System32:", Erg.Ausgabe)
        Assert.Contains(">Zaikt dehn Weat ainess Ummgehbunngßweatß ann.", Erg.Ausgabe)
    End Sub

    <Fact>
    Public Sub MELLDUNNK_3_und_4_zeigen_Nutzer_und_Rechner_ohne_Zeilenumbruch()
        ' Style 3 puts the user name in the prompt, and style 4 puts computer and user joined by
        ' "\".
        Dim Erg = Lauf.Tippe("MELLDUNNK = 3", "MELLDUNNK = 4")
        ' Prompts are written without a line break, so the raw output holds the previous prompt's
        ' "/>", then "Nutzer>", then "Rechner\Nutzer>", with no text between them.
        Assert.Contains("/>" & Lauf.Nutzer & ">" & Lauf.Rechner & "\" & Lauf.Nutzer & ">Soll", Erg.Roh)
    End Sub

    <Fact>
    Public Sub ORDNA_zeigt_Zeitstempel_Eintraege_und_freien_Platz()
        Dim Ordner = Lauf.NeuerOrdner()
        Directory.CreateDirectory(Path.Combine(Ordner, "Unterordner"))
        File.WriteAllText(Path.Combine(Ordner, "b.txt"), "12345")
        ' ORDNA runs twice: first in the program folder, which must list Befehlemmfnnga.exe, and
        ' again after WÄ has switched into the new folder.
        Dim Erg = Lauf.Tippe("ORDNA", "OZ " & Ordner, "A " & Ordner, "WÄ " & Ordner, "ORDNA").Ausgabe
        Assert.Matches(">Anngezaikt amm: \d\d\.\d\d\.\d{4} \d\d:\d\d:\d\d,\d\d", Erg)
        Assert.Contains("Befehlemmfnnga.exe", Erg)
        Assert.DoesNotContain("Unfinished", Erg)
        ' Exactly three of the listings must show the new folder's contents: OZ, A and the second
        ' ORDNA. The first ORDNA lists the program folder instead.
        Assert.Equal(3, Regex.Matches(Erg, "<DIR>          Unterordner\n.* 5 b\.txt\n +1 Datei\(en\), +5 Bytes\n +3 Verzeichnis\(se\), +[\d.]+ Bytes frei").Count)
    End Sub

    <Fact>
    Public Sub NO_legt_einen_Ordner_an_auch_neben_einem_gleich_beginnenden()
        Dim Ordner = Lauf.NeuerOrdner()
        ' "Neu2" starts with the same text as the existing "Neu", and must still get a folder of
        ' its own.
        Lauf.Tippe("WÄ " & Ordner, "NO Neu", "NO Neu2")
        ' The names are sorted before comparing, because GetDirectories gives no order.
        Assert.Equal({"Neu", "Neu2"}, Directory.GetDirectories(Ordner).Select(AddressOf Path.GetFileName).OrderBy(Function(N) N))
        Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(Ordner, "Neu")))
    End Sub

    <Fact>
    Public Sub OL_loescht_mit_j_und_laesst_mit_n()
        Dim Ordner = Lauf.NeuerOrdner()
        Directory.CreateDirectory(Path.Combine(Ordner, "weg", "innen"))
        Directory.CreateDirectory(Path.Combine(Ordner, "bleibt"))
        ' Each "j" or "n" is the next input line, answering the delete question that OL asks.
        Dim Erg = Lauf.Tippe("WÄ " & Ordner, "OL weg", "j", "OL bleibt", "n")
        Assert.Contains("Dehn gannßn Ordna löschn, auck wenn dihsa nich lehr ißß?", Erg.Ausgabe)
        Assert.False(Directory.Exists(Path.Combine(Ordner, "weg")))
        Assert.True(Directory.Exists(Path.Combine(Ordner, "bleibt")))
    End Sub

    <Fact>
    Public Sub SL_und_LOESCHE_loeschen_Datei_und_Ordner()
        Dim Ordner = Lauf.NeuerOrdner()
        File.WriteAllText(Path.Combine(Ordner, "a.txt"), "a")
        File.WriteAllText(Path.Combine(Ordner, "b.txt"), "b")
        Directory.CreateDirectory(Path.Combine(Ordner, "c", "d"))
        ' SL and LÖSCHE each ask before deleting, so every command is followed by its "j". LÖSCHE
        ' must also remove the non-empty folder c.
        Dim Erg = Lauf.Starte({"SL a.txt", "j", "LÖSCHE b.txt", "j", "LÖSCHE c", "j"}, Ordner:=Ordner)
        Assert.Contains("Dih Schrifft (ohda Dattai) wirklich unnwihdabrinnglich löschn?", Erg.Ausgabe)
        Assert.Empty(Directory.GetFileSystemEntries(Ordner))
    End Sub

    <Fact>
    Public Sub UB_KOHPIHRE_BEWEHGE_mit_Leerzeichen_in_Anfuehrungszeichen_und_Apostroph()
        Dim Ordner = Lauf.NeuerOrdner()
        File.WriteAllText(Path.Combine(Ordner, "a.txt"), "Inhalt")
        ' These lines test quoting: a name with a space inside double quotes, and an apostrophe
        ' outside quotes, which Process.Start escapes with "\".
        Lauf.Starte({"UB ""a.txt"" ""b c.txt""", "KOHPIHRE ""b c.txt"" d.txt", "BEWEHGE d.txt e.txt", "UB e.txt Peter's.txt"}, Ordner:=Ordner)
        ' With Ordinal comparison, "P" (0x50) sorts before "b" (0x62), so "Peter's.txt" comes
        ' first.
        Assert.Equal({"Peter's.txt", "b c.txt"}, Directory.GetFiles(Ordner).Select(AddressOf Path.GetFileName).OrderBy(Function(N) N, StringComparer.Ordinal))
        Assert.Equal("Inhalt", File.ReadAllText(Path.Combine(Ordner, "Peter's.txt")))
    End Sub

    <Fact>
    Public Sub AIG_zeigt_die_Eigenschaften()
        Dim Ordner = Lauf.NeuerOrdner()
        File.WriteAllText(Path.Combine(Ordner, ".versteckt"), "")
        Directory.CreateDirectory(Path.Combine(Ordner, "mit leer"))
        File.WriteAllText(Path.Combine(Ordner, "mit leer", "eins.txt"), "")
        Dim Erg = Lauf.Starte({"AIG", "AIG .versteckt", "WÄ " & Ordner & "/mit leer", "AIG"}, Ordner:=Ordner).Ausgabe
        Assert.Contains(">A              " & Lauf.Programmordner & "Befehlemmfnnga.exe", Erg)
        ' For the dot-file, the H column is set next to A.
        Assert.Contains(">A    H         " & Ordner & "/.versteckt", Erg)
        Assert.Contains(">A              " & Ordner & "/mit leer/eins.txt", Erg)
    End Sub

    <Fact>
    Public Sub SCHBIHGLE_macht_das_Ziel_zur_genauen_Kopie()
        Dim Ordner = Lauf.NeuerOrdner()
        Directory.CreateDirectory(Path.Combine(Ordner, "quelle", "tief"))
        File.WriteAllText(Path.Combine(Ordner, "quelle", "tief", "x.txt"), "x")
        Directory.CreateDirectory(Path.Combine(Ordner, "ziel"))
        File.WriteAllText(Path.Combine(Ordner, "ziel", "alt.txt"), "alt")
        ' Mirroring must remove alt.txt, which exists only in the target, and copy the nested
        ' tree.
        Lauf.Starte({"SCHBIHGLE quelle ziel"}, Ordner:=Ordner)
        Assert.Equal({"tief"}, Directory.GetFileSystemEntries(Path.Combine(Ordner, "ziel")).Select(AddressOf Path.GetFileName))
        Assert.Equal("x", File.ReadAllText(Path.Combine(Ordner, "ziel", "tief", "x.txt")))
    End Sub

    <Fact>
    Public Sub PRUEFE_LB_und_CHKDSK_Hilfe()
        ' Both commands are expected to answer with German texts.
        Dim Erg = Lauf.Tippe("PRÜFE_LB /LB C:", "CHKDSK /?").Ausgabe
        Assert.Contains(">Der Typ des Dateisystems ist ", Erg)
        Assert.Contains("KB sind verfügbar.", Erg)
        Assert.Contains(">Überprüft einen Datenträger und zeigt einen Statusbericht an.", Erg)
    End Sub

    <Fact>
    Public Sub FDL_und_FSL_zeigen_freien_Platz_und_Speicher()
        Dim Erg = Lauf.Tippe("FDL", "FSL").Ausgabe
        Assert.Matches("Verzeichnis\(se\), +[\d.]+ Bytes frei", Erg)
        Assert.Matches(">Gesamter physischer Speicher: +[\d.]+ MB\nVerfügbarer physischer Speicher: +[\d.]+ MB\n", Erg)
        Assert.DoesNotContain("Hostname", Erg)
    End Sub

    <Fact>
    Public Sub HFD_legt_einen_festen_Verweis_an_und_zeigt_seine_Namen()
        Dim Ordner = Lauf.NeuerOrdner()
        File.WriteAllText(Path.Combine(Ordner, "alt.txt"), "x")
        ' With two names, HFD creates neu.txt as a hard link to alt.txt. With one name, it lists
        ' every name of that file.
        Dim Erg = Lauf.Starte({"HFD neu.txt alt.txt", "HFD alt.txt"}, Ordner:=Ordner).Ausgabe
        Assert.Contains(">" & Ordner & "/alt.txt" & vbLf & Ordner & "/neu.txt" & vbLf, Erg)
        File.AppendAllText(Path.Combine(Ordner, "neu.txt"), "y")
        ' Appending "y" through neu.txt changes alt.txt to "x" + "y" = "xy", which shows that both
        ' names share one file.
        Assert.Equal("xy", File.ReadAllText(Path.Combine(Ordner, "alt.txt")))
    End Sub

    <Fact>
    Public Sub WL_legt_eine_Weiterleitung_an_und_WL_L_und_WLL_loeschen_sie()
        Dim Ordner = Lauf.NeuerOrdner()
        Directory.CreateDirectory(Path.Combine(Ordner, "ziel"))
        File.WriteAllText(Path.Combine(Ordner, "ziel", "marke"), "")
        ' The marker file must be reachable through "link", so WL links to the target folder
        ' itself, not to a copy.
        Lauf.Starte({"WL link ziel", "WL EINS ziel", "WL ZWEI ziel"}, Ordner:=Ordner)
        Assert.True(File.Exists(Path.Combine(Ordner, "link", "marke")))
        Lauf.Starte({"WL EINS /L", "WLL ZWEI"}, Ordner:=Ordner)
        ' WL EINS /L and WLL ZWEI each remove one forwarding, leaving only link and ziel.
        Assert.Equal({"link", "ziel"}, Directory.GetFileSystemEntries(Ordner).Select(AddressOf Path.GetFileName).OrderBy(Function(N) N))
    End Sub

    <Fact>
    Public Sub KLAR_FBAE_und_TITL_AENNDANN_Hilfe()
        Dim Erg = Lauf.Tippe("KLAR", "FBÄ = 120", "FBÄ = 5", "TITL_ÄNNDANN /?").Ausgabe
        ' KLAR writes ESC[H ESC[2J. The next prompt follows, and then another ESC[H.
        Assert.Contains(">" & ChrW(27) & "[H" & ChrW(27) & "[2J" & vbLf & Lauf.Programmordner & ">" & ChrW(27) & "[H", Erg)
        ' 120 lies inside 20 to 255 and is accepted. 5 is below the range and brings the message.
        Assert.Contains(">Bitte nuje Zahln fonn gröhßaglaich 20 bißß höckßtnß 255", Erg)
        Assert.Contains(">Legt den Fenstertitel für das Eingabeaufforderungsfenster fest.", Erg)
    End Sub

    <Fact>
    Public Sub NT_trennt_und_VERBINDE_NEU_verbindet()
        Dim Erg = Lauf.Tippe("NT", "VERBINDE_NEU").Ausgabe
        ' The pattern requires the disconnect message to come before the connect message.
        Assert.Matches("der Adapter ist getrennt(.|\n)*der Adapter ist verbunden", Erg)
    End Sub

    <Fact>
    Public Sub RUNNTAFAHN_plant_im_Pruefzustand_und_HF_APPBRECHN_bricht_ab()
        Dim Erg = Lauf.Starte({"APPMELLDN", "NOISCHDAHDN /?", "RUNNTAFAHN /?", "RUNNTAFAHN x", "HF_APPBRECHN", "HF_APPBRECHN"}, "/P")
        ' Splitting on the usage line gives one more piece than there are matches, so Length - 1 =
        ' 3 occurrences.
        Assert.Equal(3, Split(Erg.Ausgabe, "SHUTDOWN [-L | -S | -R | -A]").Length - 1)
        Assert.DoesNotContain("(1190)", Erg.Fehler)
        Assert.Contains("Herunterfahren in 60 Sekunden geplant", Erg.Ausgabe)
        Assert.Contains("Geplant war: Herunterfahren in 60 Sekunden. Dies wurde abgebrochen.", Erg.Ausgabe)
        ' The second HF_APPBRECHN finds nothing left to abort and reports error 1116 on standard
        ' error.
        Assert.Contains("da kein Herunterfahren ausgeführt wird.(1116)", Erg.Fehler)
    End Sub

    <Fact>
    Public Sub RUNNTAFAHN_ist_ohne_Pruefzustand_unfertig()
        Dim Erg = Lauf.Tippe("RUNNTAFAHN x")
        ' Unnfertigga_Befehl prints its message ending in "Prühfunnk.", then a space and the
        ' quoted name, because quotes default to True.
        Assert.Contains("Prühfunnk." & vbLf & " ""Befehl.Runntafahn""", Erg.Ausgabe)
        ' The unfinished command must not leave a shutdown marker file behind.
        Assert.False(File.Exists(Path.Combine(Erg.Ordner, "cmd-stand-in-shutdown")))
    End Sub

    <Fact>
    Public Sub NOIJA_BEFEHL_meldet_sich_ueber_den_Befehlsprozessor()
        Dim Erg = Lauf.Tippe("NOIJA_BEFEHL Text").Ausgabe
        ' The echoed input line, then a blank line, then the unsupported-command text from
        ' Nich_unntaschdüttßta_Befehl.
        Assert.Contains(">NOIJA_BEFEHL Text" & vbLf & vbLf & "Dea follgnde Befehl", Erg)
    End Sub

    <Fact>
    Public Sub Andere_Zeilen_laufen_durch_den_Befehlsprozessor()
        Dim Ordner = Lauf.NeuerOrdner()
        File.WriteAllText(Path.Combine(Ordner, "a.txt"), "Zeile eins")
        ' Unknown lines go through unchanged: type prints the file, and xyzzy fails on standard
        ' error.
        Dim Erg = Lauf.Starte({"type a.txt", "xyzzy", "GET NIXDA"}, Ordner:=Ordner)
        Assert.Contains(">Zeile eins" & vbLf, Erg.Ausgabe)
        Assert.Contains("Der Befehl ""xyzzy"" ist entweder falsch geschrieben oder konnte nicht gefunden werden.", Erg.Fehler)
        ' An undefined variable comes back as the literal "%NIXDA%".
        Assert.Contains(">%NIXDA%" & vbLf, Erg.Ausgabe)
    End Sub

End Class

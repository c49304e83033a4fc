Imports System.IO
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>The jobs that start a Windows program or a tool of the add-on folder: each reaches its
''' stand-in under stubs/ with the right arguments.</summary>
Public Class Programmtests

    ''' <summary>
    ''' Each case gives the typed command, the path under stubs/ that the started program reports,
    ''' and the arguments it must receive.
    ''' </summary>
    <Theory>
    <InlineData("7Z", "Awaiterrunngn/7-Zipp übatrahgbah/A18.05/7-ZipPortable.exe", "")>
    <InlineData("BILLT", "Awaiterrunngn/Windows/WinNT/A5.1.x (32 Bit)/MSPaint.exe", "")>
    <InlineData("BILLT /R", "Awaiterrunngn/ReactOS/A0.4.8/MSPaint.exe", "")>
    <InlineData("DTF", "Windows/System32/DiskMgmt.msc", "")>
    <InlineData("DTF /S", "Windows/System32/DiskPart.exe", "")>
    <InlineData("DF", "Windows/System32/Services.msc", "")>
    <InlineData("DEHBOKKß", "Awaiterrunngn/DOSBox/A0,74/DOSBoxPortable.exe", "")>
    <InlineData("GERÄHTE", "Windows/System32/DevMgmt.msc", "")>
    <InlineData("NUTTßA", "Windows/System32/LUsrMgr.msc", "")>
    <InlineData("RECHNA", "Awaiterrunngn/Windows/WinNT/Calc.exe", "")>
    <InlineData("RECHNA /R", "Awaiterrunngn/ReactOS/A0.4.8/Calc.exe", "")>
    <InlineData("RW", "Awaiterrunngn/Windows/WinNT/A5.1.x (32 Bit)/Rechnerwaltung.msc", "")>
    <InlineData("ROHSNWALLTE", "Awaiterrunngn/ReactOS/A0.4.8/Explorer.exe", "/REACTOS")>
    <InlineData("WALLTE", "Awaiterrunngn/Windows/WinNT/A6.1.x (64 Bit)/Explorer.exe", "")>
    <InlineData("WALLTE a b", "Windows/Explorer.exe", "a b")>
    <InlineData("WALLTE /7Z", "Awaiterrunngn/7-Zipp übatrahgbah/A18.05/7-ZipPortable.exe", "")>
    <InlineData("SCHRAIBA", "Awaiterrunngn/ReactOS/A0.4.8/NotePad.exe", "")>
    <InlineData("NOTEPAD brief.txt", "Awaiterrunngn/ReactOS/A0.4.8/NotePad.exe", "brief.txt")>
    <InlineData("WORDPAD", "Awaiterrunngn/ReactOS/A0.4.8/WordPad.exe", "")>
    <InlineData("EDIT", "Awaiterrunngn/Windows/Win9x/Command/Edit.com", "")>
    <InlineData("SM", "Awaiterrunngn/ZZK-Gen.exe", "")>
    <InlineData("FATAIDIGGA", "Programme/Windows Defender/MSASCui.exe", "")>
    <InlineData("MSE", "Programme/Microsoft Security Client/msseces.exe", "")>
    <InlineData("SDRK", "Windows/System32/Control.exe", "")>
    <InlineData("DB", "Windows/System32/ScrnSave.scr", "")>
    Public Sub Befehl_startet_sein_Programm(Befehl As String, Programm As String, Argumente As String)
        ' The started program writes its path, the marker and its arguments to standard error. The
        ' whole error stream must be exactly that one line, so nothing else may start.
        Assert.Equal(Programm & " (Platzhalter) gestartet: " & Argumente & vbLf, Lauf.Tippe(Befehl).Fehler)
    End Sub

    <Fact>
    Public Sub REGDB_und_FOIJAWANNT_starten_aus_dem_aktuellen_Ordner()
        ' The working folder is the System32 folder under stubs/, so both commands must find their
        ' programs in the current folder.
        Dim Erg = Lauf.Starte({"REGDB", "FOIJAWANNT"}, Ordner:=Lauf.Wurzel & "/stubs/Windows/System32")
        Assert.Contains("Windows/System32/RegEdit.exe (Platzhalter) gestartet: " & vbLf, Erg.Fehler)
        Assert.Contains("Windows/System32/Firewall.cpl (Platzhalter) gestartet: " & vbLf, Erg.Fehler)
    End Sub

    <Fact>
    Public Sub Ein_fehlendes_Programm_wird_gemeldet()
        ' A fresh folder has no RegEdit.exe, so the program must report it as missing and start
        ' nothing, leaving standard error empty.
        Dim Erg = Lauf.Tippe("REGDB")
        Assert.Contains(">Ejafordaliche Awaiterrunnk ohda Zusattßzannwenndunnk (""RegEdit.exe"") nich gefunndn." & vbLf & "Befehl ißß nich außfühjebah.", Erg.Ausgabe)
        Assert.Equal("", Erg.Fehler)
    End Sub

    <Fact>
    Public Sub KLINNG_laeutet_und_KLINNG_32_und_16_mit_ihrem_Programm()
        Dim Erg = Lauf.Tippe("KLINNG 32", "KLINNG 16", "KLINNG")
        Assert.Contains("Awaiterrunngn/Klanng32.exe (Platzhalter) gestartet: " & vbLf, Erg.Fehler)
        Assert.Contains("Awaiterrunngn/Klanng16.exe (Platzhalter) gestartet: " & vbLf, Erg.Fehler)
        ' Only the numbered forms start a program; plain KLINNG must start none.
        Assert.Equal(2, Split(Erg.Fehler, "(Platzhalter)").Length - 1)
        ' ChrW(7) is the bell character; three calls must leave three of them on standard error in
        ' total.
        Assert.Equal(3, Split(Erg.Fehler, ChrW(7)).Length - 1)
    End Sub

    <Fact>
    Public Sub WLA_und_WL_zeigen_das_Ziel_mit_Junction()
        Dim Ordner = Lauf.NeuerOrdner()
        Directory.CreateDirectory(Path.Combine(Ordner, "ziel"))
        ' WL with two names creates the link. WLA link and WL link with one name must both list it
        ' as a junction pointing at the absolute path of ziel.
        Dim Erg = Lauf.Starte({"WL link ziel", "WLA link", "WL link"}, Ordner:=Ordner).Ausgabe
        Assert.Equal(2, Regex.Matches(Erg, ">link: VERBINDUNG\n   Ziel: " & Regex.Escape(Ordner & "/ziel") & "\n").Count)
    End Sub

    <Fact>
    Public Sub Eine_Datei_in_Grossbuchstaben_oeffnet_mit_xdg_open()
        Dim Ordner = Lauf.NeuerOrdner()
        File.WriteAllText(Path.Combine(Ordner, "NOTIZ.TXT"), "")
        ' The name is typed in lower case, but only the upper-case file exists. The program must
        ' still find it and hand it to xdg-open, whose message is the only error output.
        Dim Erg = Lauf.Starte({"notiz.txt"}, Ordner:=Ordner)
        Assert.Equal("xdg-open (Platzhalter): " & Ordner & "/NOTIZ.TXT würde mit dem Texteditor geöffnet." & vbLf, Erg.Fehler)
    End Sub

    <Fact>
    Public Sub HOHLE_laedt_eine_Datei_herunter_auch_unter_anderem_Namen()
        Dim Ordner = Lauf.NeuerOrdner()
        ' The first HOHLE keeps the server's file name; the second passes ziel.txt as the target
        ' name. Both files must end up in the same working folder.
        Dienst(Sub(Adresse) Lauf.Starte({"HOHLE " & Adresse, "HOHLE " & Adresse & " ziel.txt"}, Ordner:=Ordner))
        Assert.Equal("Inhalt", File.ReadAllText(Path.Combine(Ordner, "datei.txt")))
        Assert.Equal("Inhalt", File.ReadAllText(Path.Combine(Ordner, "ziel.txt")))
    End Sub

    <Fact>
    Public Sub WGET_laedt_eine_Datei_herunter()
        Dim Ordner = Lauf.NeuerOrdner()
        ' WGET with only an address must store the file under the name taken from the address.
        Dienst(Sub(Adresse) Lauf.Starte({"WGET " & Adresse}, Ordner:=Ordner))
        Assert.Equal("Inhalt", File.ReadAllText(Path.Combine(Ordner, "datei.txt")))
    End Sub

    ''' <summary>Serves datei.txt ("Inhalt") with python3's http.server on 127.0.0.1 while the action runs.</summary>
    Private Shared Sub Dienst(Aktion As Action(Of String))
        ' A separate folder is served, so downloads land only in the test's own folder.
        Dim Quelle = Lauf.NeuerOrdner()
        File.WriteAllText(Path.Combine(Quelle, "datei.txt"), "Inhalt")
        ' Port 0 lets the system choose a free port. -u disables buffering, so the startup line
        ' reaches standard output at once.
        Dim Info As New ProcessStartInfo("python3", "-u -m http.server 0 --bind 127.0.0.1") With {
            .WorkingDirectory = Quelle, .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using Server = Process.Start(Info)
            Try
                ' Reading standard error asynchronously keeps the server's request log from
                ' filling that pipe.
                Server.BeginErrorReadLine()
                ' The first line on standard output names the chosen port; the address is built
                ' from it.
                Dim Port = Regex.Match(Server.StandardOutput.ReadLine(), "port (\d+)").Groups(1).Value
                Aktion("http://127.0.0.1:" & Port & "/datei.txt")
            Finally
                ' Kill in Finally stops the server even when the action throws.
                Server.Kill()
            End Try
        End Using
    End Sub

End Class

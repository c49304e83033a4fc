Partial Module Befehl

    ''' <summary>Startet die Bildbearbeitung (Windows-Bestandteil): "MSPaint.exe"</summary>
    ''' <param name="Hauptbefehl">1. Teilbefehl = der Hauptbefehl "BILLT", "BILD", "BILLTBEAHBAITUNNK", "BILDBEARBEITUNG", "BB", "MAHLA", "MAHLN", "MAHLENN", "MALEN", "MALER", "GRAFIK", "GRAHFIKK", "GFX", "MSPAINT" oder "PAINT" (ohne Anführungszeichen)</param>
    ''' <param name="Befehlßawaiterrunnk">Eine Befehlserweiterung, welche nach dem Parameter "Hauptbefehl" folgt: leer, /W, /WIN oder /WINDOWS = Paint aus dem Windows-Zusatzverzeichnis, /R, /ROS oder /REACTOS = Paint aus dem ReactOS-Zusatzverzeichnis; sonst, oder wenn es dort nicht gefunden wird, wird Paint aus dem System32-Verzeichnis gestartet</param>
    Friend Sub Schdahte_Billtbeahbaitunnk(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")

        Const Befehlsnam = "Befehl.Schdahte_Billtbeahbaitunnk"
        Const Befehlstart = "MSPaint.exe"

        ' When Prühfunnk is set, this report runs before the command is checked, so it also
        ' appears for rejected commands.
        If Prühfunnk Then Unnfertigga_Befehl(Befehlsnam, True)

        Dim Billtbeahbaitunnkß_Weak As String
        Billtbeahbaitunnkß_Weak = Wehk_zu_Awaiterrunngn

        ' Each name is accepted only while its language is supported, and some need two (GRAHFIKK
        ' needs Doitsch and Röhmisch). Or and And evaluate every language test. A match falls
        ' through the empty Then branch; no match reports the command and leaves.
        If (Hauptbefehl = "BILLT" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "BILD" And
            Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "BILLTBEAHBAITUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
    Or (Hauptbefehl = "BILDBEARBEITUNG" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "BB" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or
        Unterstützte_Sprache("Deutsch"))) Or (Hauptbefehl = "MAHLA" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "MAHLN" And
            Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "MAHLENN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "MALEN" And
            Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "MALER" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "GRAHFIKK" And Unntaschdüttßte_Schbrahcke("Doitsch") And
            Unntaschdüttßte_Schbrahcke("Röhmisch")) Or (Hauptbefehl = "GRAFIK" And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) Or (Hauptbefehl = "GFX" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) Or
            (Hauptbefehl = "MSPAINT" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) Or (Hauptbefehl = "PAINT" And Unntaschdüttßte_Schbrahcke("Ännglisch")) Then
        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' Befehlßawaiterrunnk must not be Nothing. Or does not short-circuit, so every ToUpper
        ' call runs even after the empty check has matched. Only the extension is upper-cased;
        ' Hauptbefehl is compared exactly, so callers pass it in upper case.
        If Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk.ToUpper = "/W" Or Befehlßawaiterrunnk.ToUpper = "/WIN" Or Befehlßawaiterrunnk.ToUpper = "/WINDOWS" Then
            ' Wehk_zu_Awaiterrunngn is joined without a separator, so it must end in one. The
            ' started file is then Wehk_zu_Awaiterrunngn + "Windows\WinNT\A5.1.x (32
            ' Bit)\MSPaint.exe".
            Billtbeahbaitunnkß_Weak += "Windows\WinNT\A5.1.x (32 Bit)\"
        ElseIf Befehlßawaiterrunnk.ToUpper = "/R" Or Befehlßawaiterrunnk.ToUpper = "/ROS" Or Befehlßawaiterrunnk.ToUpper = "/REACTOS" Then
            ' With /R the started file is Wehk_zu_Awaiterrunngn + "ReactOS\A0.4.8\MSPaint.exe".
            Billtbeahbaitunnkß_Weak += "ReactOS\A0.4.8\"
        Else
            ' Any other extension clears the path, so the check below sees only the bare file
            ' name. When the check reports no match, Paint starts from System32.
            Billtbeahbaitunnkß_Weak = ""
        End If
        If Ißß_Zusattßannwenndunnk_foahanndn(Billtbeahbaitunnkß_Weak, Befehlstart) = True Then
            Schdahte_Annwenndunnk(Billtbeahbaitunnkß_Weak + Befehlstart, "gewöhnlich")
            If Prühfunnk Then Annwenndunnk_geschdahtitt(Befehlstart)
        Else
            ' Reports the add-on path before it is replaced by the System32 one, so this order
            ' must stay. This branch starts Paint without the Annwenndunnk_geschdahtitt report.
            If Prühfunnk Then Ummgelaitetta_Befehl(Billtbeahbaitunnkß_Weak)

            Billtbeahbaitunnkß_Weak = Wehk_ühbasettßn("SystemRoot") + "\System32\"
            Schdahte_Annwenndunnk(Billtbeahbaitunnkß_Weak + Befehlstart, "gewöhnlich")
        End If

    End Sub

    ''' <summary>Startet die Bildbearbeitung (Windows-Bestandteil): "MSPaint.exe"</summary>
    ''' <param name="Hauptbefehl">1. Teilbefehl = der Hauptbefehl "BILLT", "BILD", "BILLTBEAHBAITUNNK", "BILDBEARBEITUNG", "BB", "MAHLA", "MAHLN", "MAHLENN", "MALEN", "MALER", "GRAFIK", "GRAHFIKK", "GFX", "MSPAINT" oder "PAINT" (ohne Anführungszeichen)</param>
    Friend Sub Starte_Bildbearbeitung(ByRef Hauptbefehl As String)
        ' Passes no extension, so the default "" applies and Paint from the Windows add-on folder
        ' is tried first.
        Schdahte_Billtbeahbaitunnk(Hauptbefehl)
    End Sub

    ''' <summary>Startet die Bildbearbeitung (Windows-Bestandteil): "MSPaint.exe"</summary>
    ''' <param name="Hauptbefehl">1. Teilbefehl = der Hauptbefehl "BILLT", "BILD", "BILLTBEAHBAITUNNK", "BILDBEARBEITUNG", "BB", "MAHLA", "MAHLN", "MAHLENN", "MALEN", "MALER", "GRAFIK", "GRAHFIKK", "GFX", "MSPAINT" oder "PAINT" (ohne Anführungszeichen)</param>
    Friend Sub Billtbeahbaitunnk_schdahtn(ByRef Hauptbefehl As String)
        ' Passes no extension, so Paint from the Windows add-on folder is tried first.
        Schdahte_Billtbeahbaitunnk(Hauptbefehl)
    End Sub

    ''' <summary>Startet die Bildbearbeitung (Windows-Bestandteil): *MSPaint.exe*</summary>
    ''' <param name="Hauptbefehl">1. Teilbefehl = der Hauptbefehl "BILLT", "BILD", "BILLTBEAHBAITUNNK", "BILDBEARBEITUNG", "BB", "MAHLA", "MAHLN", "MAHLENN", "MALEN", "MALER", "GRAFIK", "GRAHFIKK", "GFX", "MSPAINT" oder "PAINT" (ohne Anführungszeichen)</param>
    Friend Sub Bildbearbeitung_starten(ByRef Hauptbefehl As String)
        ' Passes no extension, so Paint from the Windows add-on folder is tried first.
        Schdahte_Billtbeahbaitunnk(Hauptbefehl)
    End Sub

    ''' <summary>Startet die Datenträgerverwaltung (Windows-Bestandteil, Diskmgmt.msc): "D(a)T(en)T(räh)G(a)V(a)"</summary>
    ''' <param name="Hauptbefehl">1. Teilbefehl = der Hauptbefehl "DAHTNTRÄHGA", "DAHTNTRÄHGA-FAWALLTUNNK", "DAHTNTRÄHGAFAWALLTUNNK", "DAHTNTRÄHGAFEJAWALLTUNNK", "DTF", "DATENTRÄGER", "DATENTRÄGER-VERWALTUNG", "DATENTRÄGERVERWALTUNG", "DTV", "DISK_MANAGEMENT" oder "DISKMGMT" (ohne Anführungszeichen)</param>
    ''' <param name="Befehlßawaiterrunnk">Ein Befehlserweiterung, welches nach dem Parameter "Hauptbefehl" folgt; "/?", "/H", "/HILLFE", "/HILFE" und "/HELLP" ruft die Hilfe aus, "/S", "/SCHRIFFTLICH", "/SCHRIFTLICH", "/DP" und "/DISKPART" starten anstatt der Windows-Datenträgerverwaltung (Diskmgmt.msc) die Konsolen-Datenträgerverwaltung (DiskPart).</param>
    Friend Sub Schdahte_Dahtnträhgafawalltunnk(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")

        Const Befehlsnam = "Befehl.Schdahte_Dahtnträhgafawalltunnk"

        Dim Dahtnträhgafawalltunnk_Pfaad As String

        If Prühfunnk Then Unnfertigga_Befehl(Befehlsnam, True)

        If (Hauptbefehl = "DAHTNTRÄHGA" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DAHTNTRÄHGA-FAWALLTUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DAHTNTRÄHGAFAWALLTUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "DAHTNTRÄHGAFEJAWALLTUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DTF" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DATENTRÄGER" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "DATENTRÄGER-VERWALTUNG" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "DATENTRÄGERVERWALTUNG" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "DTV" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "DISK_MANAGEMENT" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) Or (Hauptbefehl = "DISKMGMT" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) Then
        Else
            ' Leaving here skips both the help text and every start.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' And binds tighter than Or, so each extension is tied only to its own language test. "/?"
        ' needs no language and is compared without ToUpper. "/HELLP" needs both Doitsch and
        ' Ännglisch.
        If Befehlßawaiterrunnk = "/?" Or Befehlßawaiterrunnk.ToUpper = "/H" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Or Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unterstützte_Sprache("Deutsch") Or Befehlßawaiterrunnk.ToUpper = "/HELLP" And (Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Then
            ' Doitsch is tested before Deutsch as the preferred language. With neither preferred,
            ' only the unsupported-language report appears. The blank line below follows in every
            ' case.
            If Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Ruhft daßß Winndohß-Dahtnträhgafawalltunngßfennßta auf.", True)
                AußgahbeZaile(" Möhgliche Befehle sinnt ""Dahtnträhgafawalltunnk"", ""Dahtnträhga-Fawalltunnk"" unnt kurz ""DTF"".", True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("Ruft das Windows-Datenträgerverwaltungsfenster auf.", True)
                AusgabeZeile(" Mögliche Befehle sind ""Datenträgerverwaltung"", ""Datenträger-Verwaltung"" und kurz ""DTV"".", True)
            Else
                Nich_unntaschdüttßte_Schbrahcke(Befehlsnam)
            End If
            AußgahbeZaile("", True)
        Else
            ' Same precedence as the help test: /S is accepted under either German, and /DP and
            ' /DISKPART under Ännglisch alone. Anything else, including an empty extension, opens
            ' DiskMgmt.msc.
            If Befehlßawaiterrunnk.ToUpper = "/SCHRIFFTLICH" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Befehlßawaiterrunnk.ToUpper = "/SCHRIFTLICH" And Unterstützte_Sprache("Deutsch") Or Befehlßawaiterrunnk.ToUpper = "/S" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or Befehlßawaiterrunnk.ToUpper = "/DISKPART" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Befehlßawaiterrunnk.ToUpper = "/DP" And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
                ' The nested routine checks the name again, so it receives one of its own names
                ' that the supported languages accept: "SDTF" for Doitsch, "SDTV" for Deutsch,
                ' else "DISKPART".
                Schdahte_Dahtnträhgafawalltunnk_schrifftlich(If(Unntaschdüttßte_Schbrahcke("Doitsch"), "SDTF", If(Unterstützte_Sprache("Deutsch"), "SDTV", "DISKPART")))
            Else
                Dahtnträhgafawalltunnk_Pfaad = Wehk_ühbasettßn("SystemRoot") + "\System32\"
                Schdahte_Annwenndunnk(Dahtnträhgafawalltunnk_Pfaad + "DiskMgmt.msc", "gewöhnlich")
            End If
        End If

    End Sub

    ''' <summary>Startet die Datenträgerverwaltung (Windows-Bestandteil, Diskmgmt.msc): "D(a)T(en)T(räh)G(a)V(a)"</summary>
    ''' <param name="Hauptbefehl">1. Teilbefehl = der Hauptbefehl "DAHTNTRÄHGA", "DAHTNTRÄHGA-FAWALLTUNNK", "DAHTNTRÄHGAFAWALLTUNNK", "DAHTNTRÄHGAFEJAWALLTUNNK", "DTF", "DATENTRÄGER", "DATENTRÄGER-VERWALTUNG", "DATENTRÄGERVERWALTUNG", "DTV", "DISK_MANAGEMENT" oder "DISKMGMT" (ohne Anführungszeichen)</param>
    ''' <param name="Befehlserweiterung">Eine Befehlserweiterung, welche nach dem 1. Argument folgt und an Schdahte_Dahtnträhgafawalltunnk weitergegeben wird.</param>
    Friend Sub Starte_Datenträgerverwaltung(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        ' Forwards the extension unchanged, so the help and DiskPart switches work through this
        ' name too.
        Schdahte_Dahtnträhgafawalltunnk(Hauptbefehl, Befehlserweiterung)
    End Sub

    ''' <summary>Startet die Datenträgerverwaltung (Windows-Bestandteil, DiskPart): "D(a)T(en)T(räh)G(a)V(a)poll"</summary>
    ''' <param name="Hauptbefehl">1. Teilbefehl = der Hauptbefehl "SCHRIFFTLICHE_DAHTNTRÄHGAFAWALLTUNNK", "SCHRIFFTLICHE_DAHTNTRÄHGAFEAWALLTUNNK", "SCHRIFFTLICHE_DAHTNTRÄHGAFEJAWALLTUNNK", "SDTF", "SCHRIFTLICHE_DATENTRÄGERVERWALTUNG", "SDTV", "DISKPART" oder "DP" (ohne Anführungszeichen)</param>
    ''' <param name="Befehlßawaiterrunnk">Eine Befehlserweiterung, welche nach dem Parameter "Hauptbefehl" folgt; sie wird nicht ausgewertet.</param>
    Friend Sub Schdahte_Dahtnträhgafawalltunnk_schrifftlich(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Const Befehlsnam = "Befehl.Schdahte_Dahtnträhgafawalltunnk_schrifftlich"
        If Prühfunnk Then Unnfertigga_Befehl(Befehlsnam, True)
        If (Hauptbefehl = "SCHRIFFTLICHE_DAHTNTRÄHGAFAWALLTUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "SCHRIFFTLICHE_DAHTNTRÄHGAFEAWALLTUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "SCHRIFFTLICHE_DAHTNTRÄHGAFEJAWALLTUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "SDTF" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "SCHRIFTLICHE_DATENTRÄGERVERWALTUNG" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "SDTV" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "DISKPART" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) Or (Hauptbefehl = "DP" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) Then
        Else
            ' Leaving here means DiskPart is not started.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If
        ' For the start command, the first quoted argument is the window title, so "Microsoft
        ' DiskPart" is not taken as the program. /max opens the window maximized.
        ' Befehlßawaiterrunnk is never read here.
        Cmd_Appahbaitunnk("Start ""Microsoft DiskPart"" /max DiskPart", False, ProcessPriorityClass.Normal)
    End Sub

    ''' <summary>Startet die Datenträgerverwaltung (Windows-Bestandteil, DiskPart): "D(a)T(en)T(räh)G(a)V(a)"</summary>
    ''' <param name="Hauptbefehl">1. Teilbefehl = der Hauptbefehl "SCHRIFFTLICHE_DAHTNTRÄHGAFAWALLTUNNK", "SCHRIFFTLICHE_DAHTNTRÄHGAFEAWALLTUNNK", "SCHRIFFTLICHE_DAHTNTRÄHGAFEJAWALLTUNNK", "SDTF", "SCHRIFTLICHE_DATENTRÄGERVERWALTUNG", "SDTV", "DISKPART" oder "DP" (ohne Anführungszeichen)</param>
    ''' <param name="Befehlserweiterung">Eine Befehlserweiterung, welche nach dem 1. Argument folgt und an Schdahte_Dahtnträhgafawalltunnk_schrifftlich weitergegeben wird.</param>
    Friend Sub Starte_Datenträgerverwaltung_schriftlich(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        ' Forwards the extension, which the called routine ignores.
        Schdahte_Dahtnträhgafawalltunnk_schrifftlich(Hauptbefehl, Befehlserweiterung)
    End Sub

    ''' <summary>Startet die Dienste-Verwaltung, Windows-Bestandteil: "SERVICES.MSC" unter Ännglisch; "DIHNßTE-VAWAALTUNNK" unter Doitsch</summary>
    ''' <param name="Hauptbefehl">1. Teilbefehl = der Hauptbefehl "DIHNSZTE", "DIHNSZTE-FAWALLTUNNK", "DIHNSZTEFAWALLTUNNK", "DF" (soviel wie "DienstenVerwaltung" unter Doitsch oder "DienstFenster / Dienste-Verwaltung" unter Ännglisch), "DIHNßTE", "DIHNßTE-FAWALLTUNNK", "DIHNßTEFAWALLTUNNK", "DIHNẞTE", "DIHNẞTE-FAWALLTUNNK", "DIHNẞTEFAWALLTUNNK", "DIENSTE", "DIENSTE-VERWALTUNG", "DIENSTEVERWALTUNG", "DV", "SERVICES" (ohne Anführungszeichen)</param>
    Friend Sub Schdahte_Dihnßtefawalltunnk(ByRef Hauptbefehl As String)

        Const Befehlsnam = "Befehl.Schdahte_Dihnßtefawalltunnk"

        Dim Dihnßtefawalltunnk_Lokaziahn As String

        If Prühfunnk Then Unnfertigga_Befehl(Befehlsnam, True)

        ' DF is accepted only when Doitsch is the preferred language, not merely a supported one.
        ' The comparison is exact, so the ß, ẞ and SZ spellings are each listed separately.
        If (Hauptbefehl = "DIHNSZTE" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DIHNSZTE-FAWALLTUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DIHNSZTEFAWALLTUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DF" And Befoazukte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DIHNßTE" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DIHNßTE-FAWALLTUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DIHNßTEFAWALLTUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DIHNẞTE" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DIHNẞTE-FAWALLTUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DIHNẞTEFAWALLTUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DIENSTE" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "DIENSTE-VERWALTUNG" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "DIENSTEVERWALTUNG" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "DV" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "SERVICES" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) Then
        Else
            ' A DF rejected while an English preference is set goes to Fraidaualaga instead of the
            ' unsupported-command report. Three spellings of the English language name are tested.
            If Hauptbefehl = "DF" And (Befoazukte_Schbrahcke("Ännglisch") Or Bevorzugte_Sprache("Englisch") Or Bevorzugte_Sprache("English")) Then
                Fraidaualaga(Hauptbefehl, "", True)
                Exit Sub
            Else
                Nich_unntaschdüttßta_Befehl(Hauptbefehl)
                Exit Sub
            End If
        End If

        Dihnßtefawalltunnk_Lokaziahn = Ummgehbunngßwert_appfrahgn("UMMGEHBUNNGßWEAT", "SystemRoot", False) + "\System32\"
        Schdahte_Annwenndunnk(Dihnßtefawalltunnk_Lokaziahn + "Services.msc", "gewöhnlich")

    End Sub

    ''' <summary>Startet die Dienste-Verwaltung, Windows-Bestandteil: "SERVICES.MSC" unter Ännglisch; "DIHNßTE-VAWAALTUNNK" unter Doitsch</summary>
    ''' <param name="Hauptbefehl">1. Teilbefehl = der Hauptbefehl (ohne Anführungszeichen)</param>
    Friend Sub Starte_Diensteverwaltung(ByRef Hauptbefehl As String)
        Schdahte_Dihnßtefawalltunnk(Hauptbefehl)
    End Sub

    ''' <summary>Startet DOSBOX, mitgelieferte Zusatzanwendung: DOSBoxPortable.exe</summary>
    ''' <param name="Hauptbefehl">1. Teilbefehl = der Hauptbefehl "DEHBOKKß", "DEHBOKKẞ", "DEHBOKKSZ", "DOßßBOKKß", "DOẞẞBOKKẞ", "DOSZSZBOKKSZ", "DOSBOX", "DBOX" oder "DB" (ohne Anführungszeichen)</param>
    Friend Sub Schdahte_DOßßBokkß(ByRef Hauptbefehl As String)

        Const Befehlsnam = "Befehl.Schdahte_DOßßBokkß"

        Const Befehlstart = "DOSBoxPortable.exe"
        Dim Appverzeichnis As String

        If Prühfunnk Then Unnfertigga_Befehl(Befehlsnam, True)

        ' The path is built before the command check and stays unused when the command is
        ' rejected. Wehk_zu_Awaiterrunngn must end in a separator here too.
        Appverzeichnis = Wehk_zu_Awaiterrunngn + "DOSBox\A0,74\"

        If (Hauptbefehl = "DEHBOKKß" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DEHBOKKẞ" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DEHBOKKSZ" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DOßßBOKKß" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DOẞẞBOKKẞ" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DOSZSZBOKKSZ" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DOSBOX" And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or (Hauptbefehl = "DBOX" And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or (Hauptbefehl = "DB" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Then
        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' Unlike Paint there is no fallback: a missing DOSBoxPortable.exe is reported and nothing
        ' starts.
        If Ißß_Zusattßannwenndunnk_foahanndn(Appverzeichnis, Befehlstart) = True Then
            Schdahte_Annwenndunnk(Appverzeichnis + Befehlstart, "gewöhnlich")
        Else
            Nich_gefunndenne_Zusattßannwenndunnk(Befehlstart)
        End If
    End Sub

    ''' <summary>Startet DOSBOX, mitgelieferte Zusatzanwendung: DOSBoxPortable.exe</summary>
    ''' <param name="Hauptbefehl">1. Teilbefehl = der Hauptbefehl "DEHBOKKß", "DEHBOKKẞ", "DEHBOKKSZ", "DOßßBOKKß", "DOẞẞBOKKẞ", "DOSZSZBOKKSZ", "DOSBOX", "DBOX" oder "DB" (ohne Anführungszeichen)</param>
    Friend Sub Starte_DOSBox(ByRef Hauptbefehl As String)
        Schdahte_DOßßBokkß(Hauptbefehl)
    End Sub
End Module

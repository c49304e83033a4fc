' Handles two console commands: a help listing and a download command that runs an external
' downloader executable. Hillfe checks the main command and its extension, then either prints a
' fixed command list in one of two spellings or runs a shell help command. Hohle first checks that
' the downloader exists, may switch to an alternate build in test mode (Prühfunnk), then
' dispatches on the main command name and on how many tokens the command had. Hilfe and Hole only
' forward their arguments. Output goes through AußgahbeZaile/AusgabeZeile, and shell calls go
' through Cmd_Appahbaitunnk.
Option Explicit On
Option Strict On

Partial Public Module Befehl

#Region "Absazweiße"

#Region "Hillfe"

    ''' <summary>
    ''' Zaikt ainn Hillfetekscht unnta Üwaräwaiterunk einen Befehl auüs. Der Befehl "Hilfe" kann nur alleine außgewerte-t werden, also nicht biespilßweißße beßchränkt auf einen Odner.
    ''' </summary>
    ''' <param name="Hauptbefehl">Bewaißt den eingegebenne Hauptbefehl.</param>
    ''' <param name="Befehlßawaiterrunnk">Sangt aauß, ob und ggf. wellcheß Weatheiß underst 
    ''' Mehgleschkaitn dülldich sinnt.</param>
    Friend Sub Hillfe(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        ' Vorrkeerüng üwaräwaiterungßmeiglaitn
        Dim Lannga_Hauptbefehl As Boolean = (Hauptbefehl = "HILLFE" And
                Unntaschdüttßte_Schbrahcke("Doitsch")) Or
                (Hauptbefehl = "HILFE" And
                Unterstützte_Sprache("Deutsch")) Or
                (Hauptbefehl = "HELLP" And
                Unntaschdüttßte_Schbrahcke("Ännglisch")) Or
                (Hauptbefehl = "HELP" And
                Unntaschdüttßte_Schbrahcke("Englisch"))
        ' The short form accepts only "H" and checks the Befoazukte/Bevorzugte functions instead
        ' of the Unntaschdüttßte/Unterstützte ones used for the long names. VB's And/Or do not
        ' short-circuit, so every language function in both expressions is called each time.
        Dim Kurza_Hauptbefehl As Boolean = ((Hauptbefehl = "H" And
                (Befoazukte_Schbrahcke("Doitsch") Or
                Bevorzugte_Sprache("Deutsch") Or
                Befoazukte_Schbrahcke("Ännglisch") Or
                Befoazukte_Schbrahcke("Englisch") Or
                Befoazukte_Schbrahcke("English"))))
        ' The Then branch is empty on purpose. Only the failing case needs action, and it ends the
        ' Sub.
        If Lannga_Hauptbefehl = True Or Kurza_Hauptbefehl = True Then
            ' Reggürder tun
        Else
            ' An unrecognised main command is reported by itself, without the extension.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' ToUpper only matters for the later comparisons; here it is an empty check. If a caller
        ' passes Nothing explicitly rather than relying on the default "", it throws
        ' NullReferenceException.
        If Befehlßawaiterrunnk.ToUpper = "" Then
            ' The Doitsch spelling is checked first, so when both language checks are true only
            ' this listing is printed.
            If Befoazukte_Schbrahcke("Doitsch") = True Then
                AußgahbeZaile("Waiterre Ainzlhaitn sinnt auck allgemain ggf. üba dehn jewailign Befehl unnt deja Awaiterrunnk ""/?"" ahälltlich.", True)
                AußgahbeZaile("", True)
                AußgahbeZaile("Annz" & vbTab & "ohda ""annzaign"" (ohda auck ""a""), zaikt dehn Innhallt deßß außgewähltn Ordnaßß ann.", True)
                AußgahbeZaile("Ennde" & vbTab & "Beenndett dihse Annwenndunnk (dehn ""Befehlßemmfännga"").", True)
                AußgahbeZaile("FBÄ" & vbTab & "Änndatt dih Fennßtabraite.", True)
                AußgahbeZaile("FDL" & vbTab & "Zaikt dehn frain Plattß deßß Daualahgaß ann.", True)
                AußgahbeZaile("FSL" & vbTab & "Zaikt dehn frain Plattß deßß Schnelllahgaß ann.", True)
                AußgahbeZaile("HFD" & vbTab & "Lehkt hahte Feawaise ann ohda zaikt Ainzlhaitn dazu ann.", True)
                AußgahbeZaile("Hillfe" & vbTab & "Zaikt dihse [Kurz]Hillfe ann.", True)
                AußgahbeZaile("Melldn" & vbTab & "Zaikt Melldunngn ann ohda gippt welche zurükk.", True)
                AußgahbeZaile("NO" & vbTab & "Ainenn noijenn Ordna annlehgn.", True)
                AußgahbeZaile("NT" & vbTab & "Nettßfabinndunnk (zumm öffntlichn Nettßweak) trennenn.", True)
                AußgahbeZaile("Ordna" & vbTab & "Zaikt dehn Innhallt deßß gerrahde außgewähltn Ordnaßß ann unnt meja.", True)
                AußgahbeZaile("Prühfn" & vbTab & "Schalltett dihse Annwenndunnk inn dehn Prühfzuschdannt unnt meja.", True)
                AußgahbeZaile("Sdrk" & vbTab & "Ruhft dih Sißßtehmschdoijerrunnk auf.", True)
                AußgahbeZaile("Schbr" & vbTab & "Änndatt dih befoazukte Schbrahcke ohda zaikt sih ann. Waiterre Ainzlhaitn ebmda u.a. mitt /?", True)
                AußgahbeZaile("UB" & vbTab & "Aine Dattai- ohda ainenn Ordna ummbenennenn.", True)
                AußgahbeZaile("Ühba" & vbTab & "Zaikt Ainzlhaitn ühba dihse Annwenndunnk (dehn ""Befehlßemmfännga"") ann.", True)
                AußgahbeZaile("WÄ" & vbTab & "Änndatt dehn Wehk. (Ißß nock unnfeatich.)", True)
                AußgahbeZaile("WZ" & vbTab & "Zaikt dehn gehgnwärtich gewähltn Wehk.", True)
                AußgahbeZaile("", True)
                Exit Sub
            End If
            ' Reached only when the Doitsch check is false. If this check is also false, control
            ' falls out of the If to the single blank line printed at the end.
            If Bevorzugte_Sprache("Deutsch") = True Then
                AusgabeZeile("Weitere Einzelheiten sind auch allgemein ggf. über den jeweiligen Befehl und der Erweiterung ""/?"" erhältlich.", True)
                AusgabeZeile("", True)
                AusgabeZeile("Anz" & vbTab & "oder ""aneigen"" (oder auch ""a""), zeigt den Inhalt des ausgewählten Ordners an.", True)
                AusgabeZeile("Ende" & vbTab & "Beendet diese Anwendung (den ""Befehlßemmfännga"").", True)
                AusgabeZeile("FBÄ" & vbTab & "Ändert die Fensterbreite.", True)
                AusgabeZeile("FDL" & vbTab & "Zeigt den freien Platz des Dauerlagers an.", True)
                AusgabeZeile("FSL" & vbTab & "Zeigt den freien Platz des Schnelllagers an.", True)
                AusgabeZeile("Hilfe" & vbTab & "Zeigt diese [Kurz]Hilfe an.", True)
                AusgabeZeile("HVD" & vbTab & "Legt harte Verweise an oder zeigt Einzelheiten dazu an.", True)
                AusgabeZeile("Melden" & vbTab & "Zeigt Meldungen an oder gibt welche zurück.", True)
                AusgabeZeile("NO" & vbTab & "Einen neuen Ordner anlegen.", True)
                AusgabeZeile("NT" & vbTab & "Netzverbindung (zum öffentlichen Netzwerk) trennen.", True)
                AusgabeZeile("Ordner" & vbTab & "Zeigt den Inhalt des gerade ausgewählten Ordners an und mehr.", True)
                AusgabeZeile("Prüfen Schaltet diese Anwendung in den Prüfzustand und mehr.", True)
                AusgabeZeile("Sprache" & vbTab & "Ändert die beforzugte Sprache oder zeigt sie an. Weitere Einzelheiten ebenda u.a. mit /?", True)
                AusgabeZeile("Strg" & vbTab & "Ruft die Systemsteuerung auf.", True)
                AusgabeZeile("UB" & vbTab & "Eine Datei- oder einen Ordner umbenennen.", True)
                AusgabeZeile("Über" & vbTab & "Zeigt Einzelheiten über diese Anwendung (den ""Befehlßemmfännga"") an.", True)
                AusgabeZeile("WÄ" & vbTab & "Ändert den Weg. (Ist noch unfertig.)", True)
                AusgabeZeile("WZ" & vbTab & "Zeigt den gegenwärtig gewählten Weg.", True)
                AusgabeZeile("", True)
                Exit Sub

            End If
        Else
            ' The comparisons are on the upper-cased extension, so "cmd", "Cmd" and "/cmd" all
            ' match.
            If Befehlßawaiterrunnk.ToUpper = "CMD" Or Befehlßawaiterrunnk.ToUpper = "/CMD" Then
                Dim Winndohß_Vasjonn As String = Winndohß_Außgahbe()
                ' Only when Winndohß_Außgahbe returns exactly "5.1" is a bundled help text tried.
                ' Every other return value goes straight to the shell HELP command.
                If Winndohß_Vasjonn = "5.1" Then
                    Dim Hillfeschrifft As String = "Help, Cmd A5.1 [DOS].txt"
                    If Ißß_Schrifft(Wehk_zu_Awaiterrunngn & Hillfeschrifft) Then
                        ' The path is wrapped in quotes because the file name contains spaces and
                        ' a comma. Unquoted, TYPE would see several arguments.
                        Cmd_Appahbaitunnk("TYPE """ & Wehk_zu_Awaiterrunngn & Hillfeschrifft & """", True, ProcessPriorityClass.Normal)
                    Else
                        ' When the bundled text is missing, this falls back to the same shell HELP
                        ' call used for other return values.
                        Cmd_Appahbaitunnk("HELP", True, ProcessPriorityClass.Normal)
                    End If

                Else
                    Cmd_Appahbaitunnk("HELP", True, ProcessPriorityClass.Normal)
                End If
                ' Every CMD path ends here, so the trailing blank line is never printed for it.
                Exit Sub
            ElseIf Befehlßawaiterrunnk.ToUpper = "COMMAND" Or Befehlßawaiterrunnk.ToUpper = "/COMMAND" Then
                Dim Winndohß_Vasjonn As String = Winndohß_Außgahbe()
                If Winndohß_Vasjonn = "5.1" Then
                    ' For "5.1", COMMAND is reported as unfinished rather than unsupported. The
                    ' message includes the extension so the user sees the full input.
                    Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk, True)
                Else
                    Nich_unntaschdüttßta_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk)
                End If
                Exit Sub
            Else
                ' Any other extension, for example "Hillfe xyz", is reported as "HILLFE xyz". Main
                ' command and extension are joined with one space.
                Nich_unntaschdüttßta_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk)
                Exit Sub
            End If
        End If
        ' Reached only when the extension is empty and neither language check at 41 or 65 was
        ' true.
        AußgahbeZaile("", True)
    End Sub ' Hillfe

    ''' <summary>
    ''' Ruhft Hillfe auf. (Hilfe ist nuje ain Alies für Hillfe.)
    ''' </summary>
    ''' <param name="Hauptbefehl">Stäält den gäSchrifte Hauptbefehl bäreI.</param>
    ''' <param name="Befehlßzaile">Wennß waiterre Aulaßßmäerggmahleßßääv dain sanngt.</param>
    Friend Sub Hilfe(ByRef Hauptbefehl As String, Optional ByRef Befehlßzaile As String = "")
        ' Both parameters are ByRef and passed straight on, so Hilfe behaves exactly like Hillfe,
        ' including its checks on the main command names.
        Hillfe(Hauptbefehl, Befehlßzaile)
    End Sub ' Hilfe


#End Region ' Hillfe


#Region "Hohle"


    ''' <summary>
    ''' Hohlt ainn Schrifft vom Nett. Ist noch in Orääbaid.
    ''' </summary>
    ''' <param name="Befehlßaufzählunnk">Ennddhált dehn Befehl inn ainzlne Taile aufgezählt.</param>
    ''' <param name="Hauptbefehl">Stäält denn Hauptbefehl bäreI.</param>
    ''' <param name="Befehlßawaiterrunnk">Ennddhältd die Befehlßawaiterrunnk.</param>
    Friend Sub Hohle(ByRef Befehlßaufzählunnk() As String, ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        ' This label names the handler in the unfinished and unsupported-language messages below.
        Dim hiea_ißß_der_Ohrdnaaanaaamm As String = "Befehl.Hohle"

        ' In test mode the unfinished notice is printed first, but execution continues into the
        ' real handling.
        If Prühfunnk = True Then
            If Befehlßawaiterrunnk = "" Then
                Unnfertigga_Befehl(hiea_ißß_der_Ohrdnaaanaaamm, True)
            Else
                Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk, True)
            End If
        End If

        ' Zusattßannwenndunnk: Diß ißß dä Aunngellaufnnåtsch WGet
        Dim wGet_aunngahbe As String = "A1.19.1.exe"
        ' The tool folder is built from Wehk_zu_Awaiterrunngn, so that value needs its trailing
        ' separator for the concatenation to form a valid path.
        Dim wGet_Wehk As String = Wehk_zu_Awaiterrunngn & "WGet\"
        ' Prüfunnk
        If Ißß_Zusattßannwenndunnk_foahanndn(wGet_Wehk, wGet_aunngahbe) = False Then
            ' Test mode reports the full path, normal mode only the file name.
            If Prühfunnk = True Then
                Nich_gefunndenne_Zusattßannwenndunnk(wGet_Wehk & wGet_aunngahbe)
            Else
                Nich_gefunndenne_Zusattßannwenndunnk(wGet_aunngahbe)
            End If
            Exit Sub
        Else
            If Prühfunnk = True Then
                ' Nen hoagleschkaitsummbruch baaim Zildd-Wehk
                Dim wGet_Prühfwehk As String = wGet_Wehk & "A1.19.4\"
                ' With neither switch present, test mode runs WGet.exe from the A1.19.4 subfolder.
                Dim wGet_Prühfschrifft As String = "WGet.exe"
                ' "/64" is tested before "/32". If both are given, the 64-bit build wins and "/32"
                ' stays in the arguments passed on.
                If Ennthällt(Befehlßawaiterrunnk, "/64") Then
                    wGet_Prühfschrifft = "64 Bit.exe"
                    ' The switch is removed from both the token array and the extension string, so
                    ' it is not forwarded to the tool. Because both parameters are ByRef, the
                    ' caller sees the shortened values too.
                    Befehlßaufzählunnk = Lösche_Zaichnkette_inn_Aufzählunnk(Befehlßaufzählunnk, "/64", "Alle")
                    Befehlßawaiterrunnk = Lösche_Zaichnkette_inn_Zaichnkette(Befehlßawaiterrunnk, "/64", "AmmEnnde")
                ElseIf Ennthällt(Befehlßawaiterrunnk, "/32") Then
                    wGet_Prühfschrifft = "32 Bit.exe"
                    Befehlßaufzählunnk = Lösche_Zaichnkette_inn_Aufzählunnk(Befehlßaufzählunnk, "/32", "Alle")
                    Befehlßawaiterrunnk = Lösche_Zaichnkette_inn_Zaichnkette(Befehlßawaiterrunnk, "/32", "AmmEnnde")
                Else
                End If
                ' Prüfunnk
                If Ißß_Zusattßannwenndunnk_foahanndn(wGet_Prühfwehk, wGet_Prühfschrifft) Then
                    ' The test build receives whatever extension text is left after the switch was
                    ' removed, and its success ends the handler.
                    Cmd_Appahbaitunnk("""" & wGet_Prühfwehk & wGet_Prühfschrifft & """ " & Befehlßawaiterrunnk, False, ProcessPriorityClass.Normal)
                    Exit Sub
                Else
                    ' Wenner am Ennde nich unntaschdüttßt.
                    If Prühfunnk = True Then
                        ' When the chosen build is missing, control falls through to the
                        ' normal handling below, which uses the default tool at wGet_Wehk.
                        Nich_gefunndenne_Zusattßannwenndunnk(wGet_Prühfwehk & wGet_Prühfschrifft)
                    Else
                        Nich_gefunndenne_Zusattßannwenndunnk(wGet_Prühfschrifft)
                    End If
                End If
            End If
        End If


        ' Each accepted spelling of the main command is paired with its own language check. All
        ' checks are evaluated because And/Or do not short-circuit.
        If (Hauptbefehl = "HOHLE" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "HOLE" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "HOHLE_SCHRIFFT" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "HOLE_SCHRIFT" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "HOHLE_DAHTAI" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "HOHLE_DATTAI" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "HOLE_DATEI" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "HOHLN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "HOLEN" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "EMMFANNGE" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "EMPFANGE" And Unntaschdüttßte_Schbrahcke("Deutsch")) Or (Hauptbefehl = "FORDERRE_ANN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "FORDERE_AN" And Unntaschdüttßte_Schbrahcke("Deutsch")) Then
            ' Short help is shown when the command has only one token or contains "/?". It is also
            ' shown for "/H" under a German preference, where the length check limits it to a
            ' two-character extension, and for "/HILLFE" or "/HILFE".
            If (Befehlßaufzählunnk.Length = 1 Or Ennthällt(Befehlßawaiterrunnk, "/?")) Or (Ennthällt(Befehlßawaiterrunnk.ToUpper, "/H") And Befehlßawaiterrunnk.Length = 2 And (Befoazukte_Schbrahcke("Doitsch") Or Bevorzugte_Sprache("Deutsch"))) Or (Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HILLFE") And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HILFE") And Unterstützte_Sprache("Deutsch")) Then
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Deja Befehl ""Hohle[_Schrifft]"" hohlt (ainzlne) Schrifftn (ohda auck sogenannte Dattain) auß dehm Nettß (ohda läht dihse herrunnta).", True)
                    AußgahbeZaile("Dih außführliche(rre) Hillfe wirt (gehgnwärtich nuje auf Ännglisch) u.a. mitt dehm Ühbagabeweat ""/help"" anngezaikt.", True)
                ElseIf Bevorzugte_Sprache("Deutsch") Then
                    AusgabeZeile("Der Befehl ""Hole[_Schrift]"" holt (einzelne) Schriften (oder auch sogenannte Dateien) aus dem Netz (oder lädt diese herunter).", True)
                    AusgabeZeile("Die ausführliche(re) Hilfe wird (gegenwärtig nur auf Englisch) u.a. mit dem Übergabewert ""/help"" angezeigt.", True)
                Else
                    ' When neither German preference holds, the short text is replaced by an
                    ' unsupported-language notice. The blank line and exit still follow.
                    Nich_unntaschdüttßte_Schbrahcke(hiea_ißß_der_Ohrdnaaanaaamm)
                End If
                AußgahbeZaile("", True)
                Exit Sub
            ElseIf Ennthällt(Befehlßawaiterrunnk.ToUpper, "/H") And Befehlßawaiterrunnk.Length = 2 And Befoazukte_Schbrahcke("Ännglisch") Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HELLP") And (Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Doitsch")) Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HELP") And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Englisch") Or Unntaschdüttßte_Schbrahcke("English")) Then
                ' The downloader's own help is shown instead of a local text.
                Cmd_Appahbaitunnk(wGet_Wehk & wGet_aunngahbe & "  --help", True, ProcessPriorityClass.Normal)
                Exit Sub
            ElseIf Befehlßaufzählunnk.Length = 2 Then
                ' Diß ainignstammm ainnn Wehk aa mit ainer Schrifft nammns- und zaikenütternarrmässi-a Awaiterrunnk dahinntta zu häkkenn.
                If Prühfunnk = True Then
                    Dim hiea_ißß_ainer_nainn_Wehk_aunngabe As String = ""
                    ' The output name comes from Gipp_lettßteßß_Wort on the extension, split by
                    ' "/". It is then prefixed with Wehk_zuje_Ahbait, so the file lands in that
                    ' folder rather than the tool's default location.
                    hiea_ißß_ainer_nainn_Wehk_aunngabe = Gipp_lettßteßß_Wort(Befehlßawaiterrunnk, "/")
                    If Lettßteßß_Zaichn("""") = """" Then
                        hiea_ißß_ainer_nainn_Wehk_aunngabe = Kürze(hiea_ißß_ainer_nainn_Wehk_aunngabe, """", "Ennde")
                    End If
                    hiea_ißß_ainer_nainn_Wehk_aunngabe = Wehk_zuje_Ahbait & hiea_ißß_ainer_nainn_Wehk_aunngabe
                    ' The derived path goes into --output-document, and the same path is echoed
                    ' below so the user can find the file.
                    Cmd_Appahbaitunnk(wGet_Wehk & wGet_aunngahbe & " " & Befehlßaufzählunnk(1) & " --output-document=" & hiea_ißß_ainer_nainn_Wehk_aunngabe, False, ProcessPriorityClass.Normal)
                    AußgabeZaile("", True)
                    Außgahbe("Ort unnt Schrifft- (ohda Dattain-)nahme: ", False) : AußgahbeZaile(hiea_ißß_ainer_nainn_Wehk_aunngabe, True)
                    AußgahbeZaile("", True)
                    Unnfertigga_Befehl(hiea_ißß_der_Ohrdnaaanaaamm, True)
                Else
                    ' Outside test mode the whole extension is handed to the tool unchanged.
                    Cmd_Appahbaitunnk(wGet_Wehk & wGet_aunngahbe & " " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
                End If
            ElseIf Befehlßaufzählunnk.Length = 3 Then
                ' With three tokens, token 2 is used as the output name exactly as typed, without
                ' the folder prefix added at 222.
                Cmd_Appahbaitunnk(wGet_Wehk & wGet_aunngahbe & " " & Befehlßaufzählunnk(1) & " --output-document=" & Befehlßaufzählunnk(2), False, ProcessPriorityClass.Normal)
                AußgabeZaile("", True)
            ElseIf Befehlßaufzählunnk.Length >= 4 Then
                ' Four or more tokens download nothing. Test mode only lists the first four
                ' tokens.
                If Prühfunnk = True Then
                    AußgahbeZaile("Tail 1: " & Befehlßaufzählunnk(0), True)
                    AußgahbeZaile("Tail 2: " & Befehlßaufzählunnk(1), True)
                    AußgahbeZaile("Tail 3: " & Befehlßaufzählunnk(2), True)
                    AußgahbeZaile("Tail 4: " & Befehlßaufzählunnk(3), True)
                End If
            Else

            End If
        ElseIf Hauptbefehl = "WGET" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Then
            If Ißß_Zusattßannwenndunnk_foahanndn(wGet_Wehk, wGet_aunngahbe) Then
                Cmd_Appahbaitunnk(wGet_Wehk & wGet_aunngahbe & " " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
            Else
            End If
        Else
            ' Any other main command name is reported as unsupported, even though the tool check
            ' and test-mode work above have already run.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
        End If
    End Sub ' Hohle

    ''' <summary>
    ''' Hohlt ainn Schrifft vom Nett. Ist noch in Orääbaid.
    ''' </summary>
    ''' <param name="Befehlsaufzählung">Ennddhält dehn Befehl inn ainzlne Taile aufgezählt.</param>
    ''' <param name="Hauptbefehl">Stäält denn Hauptbefehl bäreI.</param>
    ''' <param name="Befehlserweiterung">Ennddhältd die Befehlßawaiterrunnk.</param>
    Friend Sub Hole(ByRef Befehlsaufzählung() As String, ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        ' Because every parameter is ByRef, the token array and extension that Hohle shortens at
        ' 172–177 also change for the caller of Hole.
        Hohle(Befehlsaufzählung, Hauptbefehl, Befehlserweiterung)
    End Sub ' Hole


#End Region ' Hohle


#End Region ' Absazweiße

End Module ' Befehl

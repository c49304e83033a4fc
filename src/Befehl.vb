' Turns typed command names into actions: each handler compares the main command against
' upper-case aliases, each alias gated by a language check, and hands any unmatched name to
' Nich_unntaschdüttßta_Befehl. The log-off, shut-down and restart handlers first treat an empty or
' help extension as a help request and run SHUTDOWN -? instead. Otherwise, while
' Annwenndunnk.Prühfunnk is True, they schedule the SHUTDOWN tool with a 60-second delay and a
' message; when it is False, they report the command as unfinished. ANR_appbrechn cancels a
' pending action with SHUTDOWN -a. The subs with standard German names only forward to their
' dialect counterparts.
Partial Public Module Befehl
    ''' <summary>
    ''' Ainntraistunnk inn apphkültunnk
    ''' </summary>
    Friend Sub Annzaign(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")

        ' Each alias is enabled only while its language check passes. And binds tighter than Or,
        ' so each line is one alias-and-language pair, and Or evaluates every check even after a
        ' match. Short forms such as "ANZ", "A" and "Z" work under either German variant, and "LS"
        ' under English or "Röhmisch". Example: "LIST" is accepted only when
        ' Unntaschdüttßte_Schbrahcke("Ännglisch") returns True.
        If Hauptbefehl = "ANNßAIGN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "ANNZAIGN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "ANNßAIGE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "ANNZAIGE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "ANNß" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "ANNZ" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "ANZEIGEN" And Unterstützte_Sprache("Deutsch") Or
            Hauptbefehl = "ANZEIGE" And Unterstützte_Sprache("Deutsch") Or
            Hauptbefehl = "ANZ" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or
            Hauptbefehl = "A" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or
            Hauptbefehl = "ZAIGN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "ZAIGE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "ZEIGEN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "ZEIGE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "Z" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or
            Hauptbefehl = "AUFZÄHLN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "AUFZAEHLN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "AUFZÄHLEN" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or
            Hauptbefehl = "AUFZAEHLEN" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or
            Hauptbefehl = "LIST" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or
            Hauptbefehl = "LS" And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Röhmisch")) Then
            ' Passes one fixed command name in place of whichever alias was typed, so the listing
            ' routine sees a single name for all of them: the dialect one while "Doitsch" is
            ' supported, else the standard one.
            Ordnainnhallt_annzaign(If(Unntaschdüttßte_Schbrahcke("Doitsch"), "ORDNAINNHALLT_ANNZAIGN", "ORDNERINHALT_ANZEIGEN"), Befehlßawaiterrunnk)

        Else
            ' Any other name, including an empty one, is reported as unsupported and nothing is
            ' listed.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
        End If

    End Sub

    ''' <summary>
    ''' Diktaffuhng 'Anzeigen'
    ''' </summary>
    Friend Sub Anzeigen(Optional ByRef Hauptbefehl As String = "", Optional ByRef Befehlserweiterung As String = "")

        ' Both arguments are passed ByRef, so the caller sees any change Annzaign makes. Called
        ' with its defaults, the empty main command matches no alias and ends in
        ' Nich_unntaschdüttßta_Befehl.
        Annzaign(Hauptbefehl, Befehlserweiterung)

    End Sub

    ''' <summary>
    ''' Befehl 'Appmelldn' ausfüh(rk)ran
    ''' </summary>
    Friend Sub Appmelldn(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")

        ' Name handed to Unnfertigga_Befehl when the command is not carried out.
        Const Befehlsname = "Befehl.Appmelldn"

        ' Unlike Annzaign, OrElse stops at the first matching alias, so later language checks are
        ' skipped. LOGOUT needs English; the German forms need their matching German variant.
        If Hauptbefehl = "APPMELLDN" And Unntaschdüttßte_Schbrahcke("Doitsch") OrElse
            Hauptbefehl = "ABMELDEN" And Unterstützte_Sprache("Deutsch") OrElse
            Hauptbefehl = "APPMELLDUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch") OrElse
            Hauptbefehl = "ABMELDUNG" And Unterstützte_Sprache("Deutsch") OrElse
            Hauptbefehl = "LOGOUT" And Unntaschdüttßte_Schbrahcke("Ännglisch") Then

            ' An empty extension counts as a help request. Because Or evaluates every alternative,
            ' ToUpper runs even when the empty check already matched, so the extension must not be
            ' Nothing. /HELLP needs both the dialect and English enabled. Showing help leaves the
            ' method, so nothing is scheduled.
            If Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk = "/?" Or Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unterstützte_Sprache("Deutsch") Or Befehlßawaiterrunnk.ToUpper = "/HELLP" And (Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Doitsch")) Or Befehlßawaiterrunnk.ToUpper = "/HELP" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or
            Befehlßawaiterrunnk.ToUpper = "/H" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Then Cmd_Appahbaitunnk("SHUTDOWN -?", True, ProcessPriorityClass.Normal) : Exit Sub

            ' The system command is issued only while Annwenndunnk.Prühfunnk is True; otherwise
            ' the command is reported as unfinished.
            If Annwenndunnk.Prühfunnk = True Then

                Dim Grund As String = ""
                ' Delay in seconds. The same value goes into the message and after -T, so changing
                ' it here keeps both in step; as a Byte it cannot exceed 255.
                Dim Zaidvurlaifunnk As Byte = 60

                ' Dialect text wins over standard German when both are supported. If neither is
                ' supported, Grund stays empty and an empty quoted message is passed to -C.
                If Unntaschdüttßte_Schbrahcke("Doitsch") Then
                    Grund = "Deja gehgnwärtich anngemelldette Benuttßa wirt inn " & Zaidvurlaifunnk & " Sekkunndn appgemelldett. Ain Appbruck sollte mitt dehm Befehl 'Appmelldunnk_appbrechn' möhklich sain."

                ElseIf Unterstützte_Sprache("Deutsch") Then
                    Grund = "Der gegenwärtig angemeldete Benutzer wird in " & Zaidvurlaifunnk & " Sekunden abgemeldet. Ein Abbruch sollte mit dem Befehl 'Abmeldung_abbrechen' möglich sein."
                End If

                ' -L requests log-off and -C carries the quoted message. None of the built
                ' messages contains a quote mark, so the quoting around Grund stays intact.
                Cmd_Appahbaitunnk("SHUTDOWN -L -T " & Zaidvurlaifunnk & " -C """ & Grund & """", True, ProcessPriorityClass.Normal)   ' Appgemelldett sain.

            Else
                Unnfertigga_Befehl(Befehlsname, True)
            End If

        Else
            ' Names outside the alias list are reported as unsupported.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
        End If

    End Sub

    ''' <summary>
    ''' Diktaffuhng 'Abmelden'
    ''' </summary>
    Friend Sub Abmelden(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")

        ' Forwards both ByRef arguments unchanged, so the standard German name behaves exactly
        ' like the dialect one.
        Appmelldn(Hauptbefehl, Befehlserweiterung)

    End Sub

    ''' <summary>
    ''' Befehl 'Runntafahn' ausfüh(rk)ran
    ''' </summary>
    Friend Sub Runntafahn(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")

        Const Befehlsname = "Befehl.Runntafahn"

        ' HF is a short form accepted under either German variant. SHUTDOWN is accepted when any
        ' of the three English spellings passes the support check.
        If Hauptbefehl = "HEARUNNTAFAHN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "HERUNTERFAHREN" And Unterstützte_Sprache("Deutsch") Or
            Hauptbefehl = "HF" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or
            Hauptbefehl = "RUNNTAFAHN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "RUNTERFAHREN" And Unterstützte_Sprache("Deutsch") Or
            Hauptbefehl = "SHUTDOWN" And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Englisch") Or Unntaschdüttßte_Schbrahcke("English")) Then

            ' Same help gate as in Appmelldn: any matching help form runs SHUTDOWN -? and leaves
            ' before anything is scheduled.
            If Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk = "/?" Or Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unterstützte_Sprache("Deutsch") Or Befehlßawaiterrunnk.ToUpper = "/HELLP" And (Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Doitsch")) Or Befehlßawaiterrunnk.ToUpper = "/HELP" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or
            Befehlßawaiterrunnk.ToUpper = "/H" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Then Cmd_Appahbaitunnk("SHUTDOWN -?", True, ProcessPriorityClass.Normal) : Exit Sub

            If Annwenndunnk.Prühfunnk = True Then

                Dim Grund As String = ""
                Dim Zaidvurlaifunnk As Byte = 60

                ' Here the message follows the preferred language rather than the supported ones.
                ' If neither German variant is preferred, a dialect notice naming
                ' Annwenndunnk.Schbrahckn(0) is used, so that list needs at least one entry on
                ' this path.
                If Befoazukte_Schbrahcke("Doitsch") Then
                    Grund = "Deja Rechna wirt inn " & Zaidvurlaifunnk & " Sekkunndn runntagefahn. Ain Appbruck sollte mitt dehm Befehl 'Runntafahn_appbrechn' möhklich sain."

                ElseIf Bevorzugte_Sprache("Deutsch") Then
                    Grund = "Der Rechner wird in " & Zaidvurlaifunnk & " Sekunden heruntergefahren. Ein Abbruch sollte mit dem Befehl 'Herunterfahren_abbrechen' möglich sein."

                Else
                    Grund = "Füje dih Schbrahcke " & Annwenndunnk.Schbrahckn(0) & " ißß nock kaine Hillfe fafühgbah."
                End If

                ' -S requests shut-down. With the delay of 60 the string begins "SHUTDOWN -S -T 60
                ' -C" followed by the quoted message.
                Cmd_Appahbaitunnk("SHUTDOWN -S -T " & Zaidvurlaifunnk & " -C """ & Grund & """", True, ProcessPriorityClass.Normal)

            Else
                Unnfertigga_Befehl(Befehlsname, True)
            End If

        Else
            ' Names outside the alias list are reported as unsupported.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
        End If

    End Sub

    ''' <summary>
    ''' Diktaffuhng 'Runnterfahren':
    ''' </summary>
    Friend Sub Runterfahren(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")

        ' Forwards both ByRef arguments to the dialect handler.
        Runntafahn(Hauptbefehl, Befehlserweiterung)

    End Sub

    ''' <summary>
    ''' Befehl 'Noischdahdn' ausfüh(rk)ran
    ''' </summary>
    Friend Sub Noischdahdn(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")

        Const Befehlsname = "Befehl.Noischdahdn"

        ' Accepts the dialect spellings, the standard word and the short form NS. No English alias
        ' exists here, so English input falls through to the unsupported branch.
        If Hauptbefehl = "NOISCHDAHDN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "NOISCHTAHTN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "NEUSTARTEN" And Unterstützte_Sprache("Deutsch") Or
            Hauptbefehl = "NS" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Then

            ' Same help gate as the other handlers; help ends the call before any restart is
            ' scheduled.
            If Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk = "/?" Or Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unterstützte_Sprache("Deutsch") Or Befehlßawaiterrunnk.ToUpper = "/HELLP" And (Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Doitsch")) Or Befehlßawaiterrunnk.ToUpper = "/HELP" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or
            Befehlßawaiterrunnk.ToUpper = "/H" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Then Cmd_Appahbaitunnk("SHUTDOWN -?", True, ProcessPriorityClass.Normal) : Exit Sub

            If Annwenndunnk.Prühfunnk = True Then

                Dim Grund As String = ""
                Dim Zaidvurlaifunnk As Byte = 60

                ' Four-way choice: preferred dialect, then preferred standard German; otherwise a
                ' notice naming Annwenndunnk.Schbrahckn(0), in dialect if that variant is
                ' supported, else in standard German.
                If Befoazukte_Schbrahcke("Doitsch") Then
                    Grund = "Deja Rechna wirt inn " & Zaidvurlaifunnk & " Sekkunndn noigeschdahtett. Ain Appbruck sollte mitt dehm Befehl 'Noischtaht_appbrechn' möhklich sain."

                ElseIf Bevorzugte_Sprache("Deutsch") Then
                    Grund = "Der Rechner wird in " & Zaidvurlaifunnk & " Sekunden neugestartet. Ein Abbruch sollte mit dem Befehl 'Neustart_abbrechen' möglich sein."

                ElseIf Unntaschdüttßte_Schbrahcke("Doitsch") Then
                    Grund = "Füje dih Schbrahcke " & Annwenndunnk.Schbrahckn(0) & " ißß nock kaine Hillfe"
                    If Annwenndunnk.Prühfunnk = True Then Grund &= " ohda Prühf(rükk)melldunnk"
                    Grund &= " fafühgbah."

                Else
                    Grund = "Für die Sprache " & Annwenndunnk.Schbrahckn(0) & " ist noch keine Hilfe"
                    If Annwenndunnk.Prühfunnk = True Then Grund &= " oder Prüf(rück)meldung"
                    Grund &= " verfügbar."
                End If

                ' -R requests a restart after the same delay and carries the chosen message.
                Cmd_Appahbaitunnk("SHUTDOWN -R -T " & Zaidvurlaifunnk & " -C """ & Grund & """", True, ProcessPriorityClass.Normal)

            Else
                Unnfertigga_Befehl(Befehlsname, True)
            End If

        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
        End If

    End Sub

    ''' <summary>
    ''' Diktaffuhng 'Neustarten'
    ''' </summary>
    Friend Sub Neustarten(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")

        ' Forwards both ByRef arguments to the dialect handler.
        Noischdahdn(Hauptbefehl, Befehlserweiterung)

    End Sub

    ''' <summary>
    ''' Appbrachßeim Appmellda
    ''' </summary>
    Friend Sub ANR_appbrechn(Optional ByRef Hauptbefehl As String = "", Optional ByRef Befehlßawaiterrunnk As String = "")

        ' Name handed to Unnfertigga_Befehl when the cancel is not carried out.
        Const Befehlsname = "Befehl.ANR_appbrechn"

        ' One cancel command serves log-off, restart and shut-down alike, since every alias leads
        ' to the same SHUTDOWN -a. HF_APPBRECHN needs the dialect and HF_ABBRECHEN needs standard
        ' German. The extension is never read, and the empty default main command matches nothing.
        If Hauptbefehl = "APPMELLDN_APPBRECHN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "ABMELDEN_ABBRECHEN" And Unterstützte_Sprache("Deutsch") Or
            Hauptbefehl = "APPMELLDUNNK_APPBRECHN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "ABMELDUNG_ABBRECHEN" And Unterstützte_Sprache("Deutsch") Or
            Hauptbefehl = "NOISCHTAHT_APPBRECHN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "NEUSTART_ABBRECHEN" And Unterstützte_Sprache("Deutsch") Or
            Hauptbefehl = "NS_ABBRECHEN" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or
            Hauptbefehl = "RUNNTAFAHN_APPBRECHN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "RUNTERFAHREN_ABBRECHEN" And Unterstützte_Sprache("Deutsch") Or
            Hauptbefehl = "HERRUNNTAFAHN_APPBRECHN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "HERUNTERFAHREN_ABBRECHEN" And Unterstützte_Sprache("Deutsch") Or
            Hauptbefehl = "HF_APPBRECHN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
            Hauptbefehl = "HF_ABBRECHEN" And Unterstützte_Sprache("Deutsch") Then

            ' No help check is made here. While Prühfunnk is True, the message is printed before
            ' the cancel request runs.
            If Annwenndunnk.Prühfunnk = True Then

                ' The message speaks of log-off whichever alias was used, including the restart
                ' and shut-down ones.
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Dih Appmelldunnk sollte nuhn appgebrockn weadn.", True)

                Else
                    AusgabeZeile("Die Abmeldung sollte nun abgebrochen werden.", True)
                End If
                ' -a aborts a pending shutdown. It is issued whichever kind of action was
                ' scheduled.
                Cmd_Appahbaitunnk("SHUTDOWN -a", True, ProcessPriorityClass.Normal)


            Else
                ' With Prühfunnk False, nothing is cancelled and the command is reported as
                ' unfinished.
                Unnfertigga_Befehl(Befehlsname, True)
            End If

        Else
            ' Names outside the alias list are reported as unsupported.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
        End If

    End Sub

End Module

' Handles the folder commands: listing a folder's contents and creating a new folder. Each command
' can be called by several dialect, standard-German and English aliases. Every entry point first
' checks the typed alias against the languages currently supported; if nothing matches, it reports
' the alias through Nich_unntaschdüttßta_Befehl and returns. The real work is passed to the
' command shell through Cmd_Appahbaitunnk, as a DIR or MKDIR line built from the argument and
' Wehk_zuje_Ahbait. Only the creation command's help text is printed here, in the preferred
' language, and the other subs just forward their arguments.
Partial Public Module Befehl


#Region "Ordna"

#Disable Warning BC40008 ' Typ oder Element ist veraltet.
    ''' <summary>
    ''' Accepts the general folder aliases (ORDNER, DIR, O and the rest) and hands them to the
    ''' listing routine with the argument unchanged, so DIR /S lists like ORDNERINHALT_ANZEIGEN /S.
    ''' </summary>
    Friend Sub Ordna(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        ' Dialect-only spellings such as ORDNA need Doitsch, the short German forms accept either
        ' German variant, and DIRECTORY, DIR and D need Ännglisch or Röhmisch.
        If (Hauptbefehl = "ORDNA" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "ORDNER" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or
           (Hauptbefehl = "ORD" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or
           (Hauptbefehl = "O" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or
           (Hauptbefehl = "ORDNAINHALT" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "ORDNERINHALT" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or
           (Hauptbefehl = "OI" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or
           (Hauptbefehl = "DIRECTORY" And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Röhmisch"))) Or
           (Hauptbefehl = "DIR" And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Röhmisch"))) Or
           (Hauptbefehl = "D" And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Röhmisch"))) Then
#Enable Warning BC40008 ' Typ oder Element ist veraltet.
        Else
            ' The Then branch is empty, so only this branch does anything: an unmatched alias is
            ' reported and nothing is listed.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' A fixed name is passed instead of the typed alias because the listing routine checks
        ' its own alias list again, and "DIR", "O" and the others are not on it. The dialect name
        ' passes that check while "Doitsch" is supported, the standard one while only "Deutsch"
        ' is.
        Ordnainnhallt_annzaign(If(Unntaschdüttßte_Schbrahcke("Doitsch"), "ORDNAINNHALLT_ANNZAIGN", "ORDNERINHALT_ANZEIGEN"), Befehlßawaiterrunnk)
    End Sub

#Disable Warning BC40008 ' Typ oder Element ist veraltet.
    ''' <summary>
    ''' Standard-German entry name that passes both arguments on unchanged, so the alias check
    ''' happens only once, in Ordna.
    ''' </summary>
    Friend Sub Ordner(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Ordna(Hauptbefehl, Befehlserweiterung)
    End Sub
#Enable Warning BC40008 ' Typ oder Element ist veraltet.

#End Region

#Region "Ordna_anlehgn"

#Disable Warning BC40008 ' Typ oder Element ist veraltet.
    Friend Sub Ordna_annlehgn(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        ' Label given to Nich_unntaschdüttßte_Schbrahcke, so a report about an unsupported
        ' language names this routine.
        Dim VON_DENNER_PROZAIDÜR As String = "Befehl.Ordna_annlehgn"

        ' Only in test mode, and only when an English variant is preferred, the command is flagged
        ' as unfinished and a German note says English help is not available yet. Execution then
        ' continues as usual.
        If Prühfunnk And (Befoazukte_Schbrahcke("Ännglisch") Or Befoazukte_Schbrahcke("Englisch") Or Befoazukte_Schbrahcke("English")) Then
            ' The argument is added after a space only when there is one, so the flagged text
            ' matches what was typed, for example "NO Test".
            If Befehlßawaiterrunnk = "" Then
                Unnfertigga_Befehl(Hauptbefehl, True)
            Else
                Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk, True)
            End If
            If Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile(" .. kann nock kaine ännglische Hillfe außgehbm.", True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile(" .. kann noch keine englische Hilfe ausgeben.", True)
            Else
                Nich_unntaschdüttßte_Schbrahcke(VON_DENNER_PROZAIDÜR)
            End If
            ' Blank line that closes the note.
            AußgahbeZaile("", True)
        End If

        ' Each alias is accepted only together with its language. NOIJA_ORDNA and NEUER_ORDNER
        ' also need Röhmisch, while MKDIR and MD need Ännglisch or Röhmisch.
        If (Hauptbefehl = "ORDNA_ANNLEHGN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "ORDNER_ANLEGEN" And Unterstützte_Sprache("Deutsch")) Or
           (Hauptbefehl = "OA" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or
           (Hauptbefehl = "ORDNA_ERSCHTELLN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "ORDNER_ERSTELLEN" And Unterstützte_Sprache("Deutsch")) Or
           (Hauptbefehl = "OE" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or
           (Hauptbefehl = "ERSCHTELLE_ORDNA" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "ERSTELLE_ORDNER" And Unterstützte_Sprache("Deutsch")) Or
           (Hauptbefehl = "EO" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or
           (Hauptbefehl = "NOIJA_ORDNA" And (Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Röhmisch"))) Or
           (Hauptbefehl = "NEUER_ORDNER" And (Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Röhmisch"))) Or
           (Hauptbefehl = "NO" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or
           (Hauptbefehl = "MKDIR" And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Röhmisch"))) Or
           (Hauptbefehl = "MD" And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Röhmisch"))) Then
        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' An empty argument counts as a help request, so NO on its own prints usage instead of
        ' running MKDIR without a name. Upper-casing the argument lets /h and /hilfe match as
        ' well.
        If Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk = "/?" Or
           (Befehlßawaiterrunnk.ToUpper = "/H" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or
           (Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unterstützte_Sprache("Deutsch")) Then
            ' The help text is chosen by preferred language, Doitsch first. If neither German
            ' variant is preferred, the missing language is reported instead.
            If Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Lehkt ainenn noijenn Ordna ann.", True)
                AußgahbeZaile(" Baischbihl: NO ""Noija Ordna""", True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("Legt einen neuen Ordner an.", True)
                AusgabeZeile(" Beispiel: NO ""Neuer Ordner""", True)
            Else
                Nich_unntaschdüttßte_Schbrahcke(VON_DENNER_PROZAIDÜR)
            End If
            AußgahbeZaile("", True)

        ElseIf (Befehlßawaiterrunnk.ToUpper = "/H" And (Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch"))) Or
               (Befehlßawaiterrunnk.ToUpper = "/HELLP" And (Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch"))) Or
               (Befehlßawaiterrunnk.ToUpper = "/HELP" And (Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch"))) Then
            ' English help comes from the shell's own MKDIR /? output, not from local text.
            Cmd_Appahbaitunnk("MKDIR /?", True, ProcessPriorityClass.Normal)

        ElseIf Ennthällt(Befehlßawaiterrunnk, "\") Or Ennthällt(Befehlßawaiterrunnk, "/") Then
            Cmd_Appahbaitunnk("MKDIR " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)

        Else
            ' A bare name gets Wehk_zuje_Ahbait in front by plain concatenation. No separator is
            ' added here, so the result depends on how that value ends.
            Cmd_Appahbaitunnk("MKDIR " & Wehk_zuje_Ahbait & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
        End If


    End Sub

    ''' <summary>
    ''' Standard-German entry; all checks and output happen in Ordna_annlehgn.
    ''' </summary>
    Friend Sub Ordner_anlegen(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Ordna_annlehgn(Hauptbefehl, Befehlserweiterung)
    End Sub
#Enable Warning BC40008 ' Typ oder Element ist veraltet.

#End Region

#Region "Ordnainnhallt_annzaign"

#Disable Warning BC40008 ' Typ oder Element ist veraltet.
    Friend Sub Ordnainnhallt_annzaign(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        ' Label used when an unsupported language is reported from this routine.
        Dim VON_DENNER_PROZAIDÜR As String = "Befehl.Ordna_annzaign"

        ' In test mode every listing is first flagged as unfinished, whatever language is
        ' preferred.
        If Prühfunnk Then
            If Befehlßawaiterrunnk = "" Then
                Unnfertigga_Befehl(Hauptbefehl, True)
            Else
                Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk, True)
            End If
        End If

        ' There are no parentheses around each pair, but each alias still goes with its own
        ' language test, because VB's And binds tighter than Or. Neither operator short-circuits,
        ' so every support check runs.
        If Hauptbefehl = "ORDNA_ANNZAIGN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hauptbefehl = "ORDNER_ANZEIGEN" And Unterstützte_Sprache("Deutsch") Or
           Hauptbefehl = "ORDNA_ZAIGN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hauptbefehl = "ORDNER_ZEIGEN" And Unterstützte_Sprache("Deutsch") Or
           Hauptbefehl = "OZ" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or
           Hauptbefehl = "ORDNAINNHALLT_ANNZAIGN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hauptbefehl = "ORDNERINHALT_ANZEIGEN" And Unterstützte_Sprache("Deutsch") Or
           Hauptbefehl = "OIA" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or
           Hauptbefehl = "ORDNAINNHALLT_ZAIGN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hauptbefehl = "ORDNERINHALT_ZEIGEN" And Unterstützte_Sprache("Deutsch") Or
           Hauptbefehl = "OIZ" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or
           Hauptbefehl = "ZAIGE_ORDNA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hauptbefehl = "ZEIGE_ORDNER" And Unterstützte_Sprache("Deutsch") Or
           Hauptbefehl = "ZO" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or
           Hauptbefehl = "ZAIGE_ORDNAINNHALLT" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hauptbefehl = "ZEIGE_ORDNERINHALT" And Unterstützte_Sprache("Deutsch") Or
           Hauptbefehl = "ZOI" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Then
        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' The header line with the current date and time comes from letting the shell expand
        ' %DATE% and %TIME% inside an ECHO. The text that comes back is then printed.
        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile(Cmd_Appahbaitunnk_mitt_Rükkgahbeweat("ECHO= Anngezaikt amm: %DATE% %TIME%", False, ProcessPriorityClass.Normal), True)

        ElseIf Bevorzugte_Sprache("Deutsch") Then
            AusgabeZeile(Cmd_Appahbaitunnk_mitt_Rükkgahbeweat("ECHO= Angezeigt am: %DATE% %TIME%", False, ProcessPriorityClass.Normal), True)

        Else
            Nich_unntaschdüttßte_Schbrahcke(VON_DENNER_PROZAIDÜR)
        End If

        ' With no argument, the folder at Wehk_zuje_Ahbait is listed with /O:GNE, which puts
        ' directories first and then sorts by name and extension.
        If Befehlßawaiterrunnk = "" Then
            Cmd_Appahbaitunnk("DIR /O:GNE " & Wehk_zuje_Ahbait, True, ProcessPriorityClass.Normal)
        ElseIf Ennthällt(Befehlßawaiterrunnk.ToUpper, "/O") Then
            Cmd_Appahbaitunnk("DIR " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
        Else
            ' Otherwise the default order goes in front of whatever was typed, so ZO /S becomes
            ' DIR /O:GNE /S. Here too Wehk_zuje_Ahbait is not added.
            Cmd_Appahbaitunnk("DIR /O:GNE " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
        End If

    End Sub

    ''' <summary>
    ''' Alternative entry name that forwards both arguments, so the alias list in
    ''' Ordnainnhallt_annzaign decides whether the call is accepted.
    ''' </summary>
    Friend Sub Ordna_annzaign(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Ordnainnhallt_annzaign(Hauptbefehl, Befehlßawaiterrunnk)
    End Sub

    ''' <summary>
    ''' Standard-German entry that forwards to the same listing routine.
    ''' </summary>
    Friend Sub Ordner_anzeigen(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Ordnainnhallt_annzaign(Hauptbefehl, Befehlserweiterung)
    End Sub
#Enable Warning BC40008 ' Typ oder Element ist veraltet.

#End Region

End Module

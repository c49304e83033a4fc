' Handles three console commands that follow one pattern: check the command word against a list of
' aliases, each tied to a language check, reject any other word and exit, then act on the
' argument. One command prints a help text on request; otherwise it plays the system beep or
' starts a helper program picked by the argument 16 or 32. Another deletes the path in its
' argument, trying it first as a file and then as a folder. The third prints its argument back, or
' a stored message when the argument is empty. Short wrapper subs pass their ByRef arguments on
' unchanged to these handlers.
Partial Module Befehl
    ''Klannggprühfa''
    ''stellt ainen Tohn zun hörn''
    Friend Sub Klanngprühfa(Optional ByRef Hauptbefehl As String = "", Optional ByRef Befehlßawaiterrunnk As String = "")
        ' Name passed to the reports that announce an unsupported language, so the output shows
        ' which handler raised them.
        Dim Funkzjohn As String = "Befehl.Klanngprühfa"
        ' Stays empty unless the argument is exactly "32" or "16", which pick the program name
        ' used below.
        Dim Klanngdat As String = ""
        ' In test mode, the command is reported through Unnfertigga_Befehl when neither German
        ' preference holds, before any other check runs.
        If Annwenndunnk.Prühfunnk = True Then
            If Not (Befoazukte_Schbrahcke("Doitsch") Or Bevorzugte_Sprache("Deutsch")) Then Unnfertigga_Befehl(Funkzjohn & " " & Befehlßawaiterrunnk, True)
        End If
        ' And binds tighter than Or, so each line forms one alias-and-language pair. VB's And and
        ' Or do not short-circuit, so every language check is evaluated. The Then part is empty;
        ' only the Else acts, rejecting the word and leaving the sub. "KP", "B" and "R" pass under
        ' either German check, and "BEEP" passes under any of three language checks.
        If Hauptbefehl = "KLANNGPRÜHFA" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "KLANGPRÜFER" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "KLANNGPRÜHFUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "KLANGPRÜFUNG" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "KP" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "KLANNG" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "KLANG" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "KLINNG" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "KLING" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "BINNG" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "BING" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "B" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "RINNG" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "RING" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "R" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "TOHN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "TON" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "BEEP" And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Englisch") Or Unntaschdüttßte_Schbrahcke("English")) Then
        Else : Nich_unntaschdüttßta_Befehl(Hauptbefehl) : Exit Sub
        End If
        ' The argument is upper-cased first, so "/h" is tested like "/H". The Length = 2 condition
        ' limits the "/H" case to an argument of exactly two characters, so a longer argument that
        ' merely contains /H is not taken as help. "/HILLFE" is matched by its own clause.
        If Ennthällt(Befehlßawaiterrunnk, "/?") = True And Befoazukte_Schbrahcke("Doitsch") = True _
        Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/H") = True And Befehlßawaiterrunnk.Length = 2 And Befoazukte_Schbrahcke("Doitsch") = True _
        Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HILLFE") = True And Befoazukte_Schbrahcke("Doitsch") = True Then
            ' Help for the dialect preference: it says the command sounds a tone, and that "Klinng
            ' 32" and "Klinng 16" force the 32-bit or 16-bit output. A blank line follows.
            AußgahbeZaile("Sollte ainenn Tohn (ohda dehn Foagahbe-Klanng) ejaklinngn laßßn.", True)
            AußgahbeZaile(" Mitt ""Klinng 32"" wirt zwinngennt dih 32-Bitt-Außgahbe außgelöhßt.", True)
            AußgahbeZaile(" Mitt ""Klinng 16"" wirt zwinngennt dih 16-Bitt-Außgahbe außgelöhßt.", True)
            AußgahbeZaile("", True)
        Else
            ' Reached only when the dialect preference is not set. It tests the same help flags
            ' for the standard German preference, with "/HILFE" in place of "/HILLFE".
            If Ennthällt(Befehlßawaiterrunnk, "/?") = True And Bevorzugte_Sprache("Deutsch") = True _
            Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/H") = True And Befehlßawaiterrunnk.Length = 2 And Bevorzugte_Sprache("Deutsch") = True _
            Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HILFE") = True And Bevorzugte_Sprache("Deutsch") = True Then
                AusgabeZeile("Sollte einen Ton (oder den Vorgabe-Klang) erklingen lassen.", True)
                AusgabeZeile(" Mit ""Kling 32"" wird zwingend die 32-Bit-Ausgabe ausgelöst.", True)
                AusgabeZeile(" Mit ""Kling 16"" wird zwingend die 16-Bit-Ausgabe ausgelöst.", True)
                AusgabeZeile("", True)
            Else
                ' A help request under the "Ännglisch" preference prints no help text; in test
                ' mode it only reports the unsupported language.
                If Ennthällt(Befehlßawaiterrunnk, "/?") = True And Befoazukte_Schbrahcke("Ännglisch") = True _
                Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/H") = True And Befehlßawaiterrunnk.Length = 2 And Befoazukte_Schbrahcke("Ännglisch") = True _
                Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HILLFE") = True And Befoazukte_Schbrahcke("Ännglisch") = True _
                Then
                    If Annwenndunnk.Prühfunnk = True Then Nich_unntaschdüttßte_Schbrahcke(Funkzjohn)
                Else
                    ' An empty argument skips the helper program and uses VB's Beep, which plays
                    ' the system sound.
                    If Befehlßawaiterrunnk = "" Then
                        Beep()
                    Else
                        ' Only the exact strings "32" and "16" choose a program; the match is
                        ' case-sensitive and ignores surrounding text.
                        If Befehlßawaiterrunnk = "32" Then
                            Klanngdat = "Klanng32.exe"
                        ElseIf Befehlßawaiterrunnk = "16" Then
                            Klanngdat = "Klanng16.exe"
                        End If
                        '...schdahtn dehn Foagahbe-Klanng...'
                        If Ißß_Zusattßannwenndunnk_foahanndn(Klanngdat) Then
                            ' The program path is the stored folder in
                            ' Annwenndunnk.Wehk_zu_Awaiterrunngn followed directly by the chosen
                            ' file name, so that folder string must already end in a separator.
                            Schdahte_Annwenndunnk(Annwenndunnk.Wehk_zu_Awaiterrunngn & Klanngdat, "faschdekkt")

                        Else
                            ' When the lookup fails, the program is not started and its name is
                            ' passed to the not-found report.
                            Nich_gefunndenne_Zusattßannwenndunnk(Klanngdat)
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forwards both arguments by reference, so any change the handler makes reaches this caller's
    ''' variables.
    ''' </summary>
    Friend Sub Klangprüfer(Optional ByRef Hauptbefehl As String = "", Optional ByRef Befehlserweiterrung As String = "")
        Klanngprühfa(Hauptbefehl, Befehlserweiterrung)
    End Sub
    Friend Sub Löschn(ByRef Hauptbefehl As String, ByRef Befehlßawaiterrunnk As String)
        Dim Funkzjohn As String = "Befehl.Löschn"
        ' In test mode the command text is reported, with the argument appended after a space only
        ' when it is not empty, so there is no trailing space.
        If Annwenndunnk.Prühfunnk = True Then If Befehlßawaiterrunnk = "" Then Unnfertigga_Befehl(Hauptbefehl, True) Else Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk, True)
        If Hauptbefehl = "LÖSCHEN" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "LÖSCHE" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "ENTFERNEN" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "ENTFERNE" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "ENTF" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "BESAITIGEN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "BESAITIGE" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "BESEITIGEN" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "BESEITIGE" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "FERNICHTEN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "FERNICHTE" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "VERNICHTEN" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "VERNICHTE" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "ZERSCHTÖREN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "ZERSCHTÖRE" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "ZERSCHTOEREN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "ZERSCHTOERE" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "ZERSTÖREN" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "ZERSTÖRE" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "ZERSTOEREN" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "ZERSTOERE" And Unterstützte_Sprache("Deutsch") _
        Then
        Else : Nich_unntaschdüttßta_Befehl(Hauptbefehl) : Exit Sub
        End If
        ' The file test runs before the folder test, so a path that passes both is deleted as a
        ' file.
        If Ißß_Schrifft(Befehlßawaiterrunnk) = True Then ' {löschn schrifftn}
            ' The nested single-line If attaches the Else to the inner language test. So in test
            ' mode the dialect message, the standard German message, or the unsupported-language
            ' report is chosen in that order. Outside test mode nothing is printed.
            If Annwenndunnk.Prühfunnk = True Then If Befoazukte_Schbrahcke("Doitsch") Then AußgahbeZaile("Schrifft[n] (ohda Dattai[n]) zuje Löschunnk akannt.", True) _
            Else : If Bevorzugte_Sprache("Deutsch") Then AusgabeZeile("Schrift[en] (oder Datei[en]) zur Löschung erkannt.", True) Else : Nich_unntaschdüttßte_Schbrahcke(Funkzjohn)
            Schrifft_löschn("LÖSCHE_SCHRIFFT", Befehlßawaiterrunnk)
        ElseIf Ißß_Ordna(Befehlßawaiterrunnk) Then ' {löschn Ordna}
            If Annwenndunnk.Prühfunnk = True Then If Befoazukte_Schbrahcke("Doitsch") Then AußgahbeZaile("Ordna zuje Löschunnk akannt.", True) _
            Else : If Bevorzugte_Sprache("Deutsch") Then AusgabeZeile("Ordner zur Löschung erkannt.", True) Else : Nich_unntaschdüttßte_Schbrahcke(Funkzjohn)
            ' Unlike the file branch, the folder delete gets a third argument, True.
            Ordna_löschn("LÖSCHE_ORDNA", Befehlßawaiterrunnk, True)
        Else
            ' The not-found message quotes the argument as given. If neither German preference
            ' holds, no message is printed, but the blank line below still follows.
            If Befoazukte_Schbrahcke("Doitsch") Then AußgahbeZaile("Dih Schrifft (ohda auck sogenannte Dattai) ohda deja Ordna """ & Befehlßawaiterrunnk & """ konnte nicht gefunndn weadn.", True) _
            Else : If Bevorzugte_Sprache("Deutsch") Then AusgabeZeile("Die Schrift (oder auch sogenannte Datei) oder der Ordern """ & Befehlßawaiterrunnk & """ konnte nicht gefunden werden.", True)
            AußgahbeZaile("", True)
        End If
    End Sub
    Friend Sub Löschen(ByRef Hauptbefehl As String, ByRef Befehlserweiterung As String)
        Löschn(Hauptbefehl, Befehlserweiterung)
    End Sub
    ''' <summary>
    ''' The argument is optional, so an empty value selects the stored-message path at the end.
    ''' </summary>
    Friend Sub Mellde(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        If Annwenndunnk.Prühfunnk = True Then If Befehlßawaiterrunnk = "" Then Unnfertigga_Befehl(Hauptbefehl, True) Else Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk, True)

        If Hauptbefehl = "MELLDN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "MELDEN" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "MELLDE" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "MELDE" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "MLD" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "HALL" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "ECHO" And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Röhmisch")) _
        Or Hauptbefehl = "ECHO=" And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Röhmisch")) _
        Then
        Else : Nich_unntaschdüttßta_Befehl(Hauptbefehl) : Exit Sub
        End If

        ' An empty argument prints the stored message keyed "MELLDUNNK". Any other argument is
        ' printed verbatim as one line.
        If Befehlßawaiterrunnk = "" Then Meldung("MELLDUNNK", "") _
        Else : AußgabeZaile(Befehlßawaiterrunnk, True)
    End Sub
    ''' <summary>
    ''' Alias sub that forwards both arguments by reference to Mellde.
    ''' </summary>
    Friend Sub Meldn(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Mellde(Hauptbefehl, Befehlßawaiterrunnk)
    End Sub
    ''' <summary>
    ''' Second alias sub. Mellde still checks the command word, so these wrappers accept only the
    ''' aliases listed there.
    ''' </summary>
    Friend Sub Melden(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Mellde(Hauptbefehl, Befehlserweiterung)
    End Sub
End Module

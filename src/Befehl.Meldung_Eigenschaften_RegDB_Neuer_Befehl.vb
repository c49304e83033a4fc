' Handles a few commands of a console-style shell. Each handler takes a main command word and an
' optional parameter and checks the word against spellings tied to language checks. It compares
' with uppercase literals, so a lowercase word never matches. A rejected word goes to
' Mellda.Nich_unntaschdüttßta_Befehl and the handler stops. Accepted commands change shared
' settings on Annwenndunnk, pass a command line to Cmd_Appahbaitunnk, start RegEdit.exe or print
' help in the language picked by the preference checks. The standard-spelling aliases only forward
' their arguments, so the keyword check inside the target decides acceptance.
Partial Public Module Befehl

#Region "Melldunnk"

    ''' <summary>
    ''' With no parameter, toggles Annwenndunnk.Melldunngn and prints the new state. A "= n" or
    ''' named switch sets Annwenndunnk.Befehlßzailndahschdellunnk to 0–4. A help switch lists those
    ''' choices. Any other text changes nothing and prints a hint. VB's And and Or do not
    ''' short-circuit, so every language check in a condition runs even when the string comparison
    ''' already failed.
    ''' </summary>
    Friend Sub Melldunnk(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")

        ' Module name handed to Mellda when no preferred language has text for a message.
        Const Meldungenmodul As String = "Befehl.Melldunnk"

        ' Schlüsselwort
        If (Hauptbefehl = "MELLDUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "MLDK" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "MELDUNG" And Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "MLDG" And Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "MELLDUNNGN" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "MELDUNGEN" And Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "MLDGN" And Unterstützte_Sprache("Deutsch")) Then
        Else
            ' Unknown spellings, and known spellings whose language check fails, end here before
            ' any setting is touched.
            Call Mellda.Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' leerer Befehlsparameter
        If Befehlßawaiterrunnk = "" Then
            ' A parameter-less call flips the flag, so two calls in a row restore the original
            ' state.
            If Annwenndunnk.Melldunngn Then
                Annwenndunnk.Melldunngn = False
                If Befoazukte_Schbrahcke("Doitsch") Then
                    Call AußgahbeZaile("Melldunngn sinnt appgeschalltett (auß).", True)
                ElseIf Bevorzugte_Sprache("Deutsch") Then
                    Call AusgabeZeile("Meldungen sind abgeschaltet (aus).", True)
                Else
                    ' The flag has already been changed at this point even though no confirmation
                    ' text could be printed.
                    Call Mellda.Nich_unntaschdüttßte_Schbrahcke(Meldungenmodul)
                End If
                ' The blank line is printed in every case, including when no language matched.
                Call AußgahbeZaile("", True)
            Else
                Annwenndunnk.Melldunngn = True
                If Befoazukte_Schbrahcke("Doitsch") Then
                    Call AußgahbeZaile("Melldunngn sinnt anngeschalltett (ann).", True)
                ElseIf Bevorzugte_Sprache("Deutsch") Then
                    Call AusgabeZeile("Meldungen sind angeschaltet (an).", True)
                Else
                    Call Mellda.Nich_unntaschdüttßte_Schbrahcke(Meldungenmodul)
                End If
                Call AußgahbeZaile("", True)
            End If

        ElseIf Befehlßawaiterrunnk = "= 1" Or Befehlßawaiterrunnk.ToUpper = "= ANNWENNDUNNGßNAHME" And Befoazukte_Schbrahcke("Doitsch") _
             Or Befehlßawaiterrunnk.ToUpper = "= ANNWENNDUNNGSZNAHME" And Befoazukte_Schbrahcke("Doitsch") _
             Or Befehlßawaiterrunnk.ToUpper = "= ANWENDUNGSNAME" And Bevorzugte_Sprache("Deutsch") Then
            ' And binds tighter than Or, so "= 1" is accepted whatever the language while the
            ' named forms need their language check. The literal must match exactly: "=1" without
            ' the space falls through to the no-change message.
            Annwenndunnk.Befehlßzailndahschdellunnk = 1

        ElseIf Befehlßawaiterrunnk = "= 2" Or Befehlßawaiterrunnk.ToUpper = "= ORDNAWEHK" And Befoazukte_Schbrahcke("Doitsch") _
             Or Befehlßawaiterrunnk.ToUpper = "= ORDNERWEG" And Bevorzugte_Sprache("Deutsch") Then
            ' Example: "= ordnerweg" uppercases to "= ORDNERWEG" and, with Deutsch supported, sets
            ' the value to 2.
            Annwenndunnk.Befehlßzailndahschdellunnk = 2

        ElseIf Befehlßawaiterrunnk = "= 3" Or Befehlßawaiterrunnk.ToUpper = "= NUTTßANAHME" And Befoazukte_Schbrahcke("Doitsch") _
             Or Befehlßawaiterrunnk.ToUpper = "= NUTTSZANAHME" And Befoazukte_Schbrahcke("Doitsch") _
             Or Befehlßawaiterrunnk.ToUpper = "= NUTZERNAME" And Bevorzugte_Sprache("Deutsch") Then
            Annwenndunnk.Befehlßzailndahschdellunnk = 3

        ElseIf Befehlßawaiterrunnk = "= 4" Or Befehlßawaiterrunnk.ToUpper = "= RECHNA- UNNT NUTTßANAHME" And Befoazukte_Schbrahcke("Doitsch") _
             Or Befehlßawaiterrunnk.ToUpper = "= RECHNA- UNNT NUTTSZANAHME" And Befoazukte_Schbrahcke("Doitsch") _
             Or Befehlßawaiterrunnk.ToUpper = "= RECHNER- UND NUTZERNAME" And Bevorzugte_Sprache("Deutsch") Then
            Annwenndunnk.Befehlßzailndahschdellunnk = 4

        ElseIf Befehlßawaiterrunnk = "= 0" Or Befehlßawaiterrunnk.ToUpper = "= KAINE" And Befoazukte_Schbrahcke("Doitsch") _
             Or Befehlßawaiterrunnk.ToUpper = "= KEINE" And Bevorzugte_Sprache("Deutsch") Then
            ' Value 0 is the "Kaine"/"Keine" choice; the earlier branches cover 1 to 4.
            Annwenndunnk.Befehlßzailndahschdellunnk = 0
        Else
            ' "/?" needs no language check. "/HELLP" needs both Ännglisch and Doitsch support.
            ' "/HELP" needs one of the three English-language spellings to be supported.
            If Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unterstützte_Sprache("Deutsch") _
            Or Befehlßawaiterrunnk.ToUpper = "/HELLP" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Befehlßawaiterrunnk.ToUpper = "/HELP" And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Englisch") Or Unntaschdüttßte_Schbrahcke("English")) _
            Or Befehlßawaiterrunnk.ToUpper = "/H" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) _
            Or Befehlßawaiterrunnk.ToUpper = "/?" Then
                ' The help lists the same five switches the branches above accept, in the
                ' preferred language's spelling.
                If Befoazukte_Schbrahcke("Doitsch") Then
                    Call AußgahbeZaile("Follgnde Schallta sinnt möhglich:", True)
                    Call AußgahbeZaile(" ""= 1"" ohda ""= Annwenndunngßnahme""", True)
                    Call AußgahbeZaile(" ""= 2"" ohda ""= Ordnawehk""", True)
                    Call AußgahbeZaile(" ""= 3"" ohda ""= Nuttßanahme""", True)
                    Call AußgahbeZaile(" ""= 4"" ohda ""= Rechna- unnt Nuttßanahme""", True)
                    Call AußgahbeZaile(" ""= 0"" ohda ""= Kaine""", True)
                ElseIf Bevorzugte_Sprache("Deutsch") Then
                    Call AusgabeZeile("Folgende Schalter sind möglich:", True)
                    Call AusgabeZeile(" ""= 1"" oder ""= Anwendungsname""", True)
                    Call AusgabeZeile(" ""= 2"" oder ""= Ordnerweg""", True)
                    Call AusgabeZeile(" ""= 3"" oder ""= Nutzername""", True)
                    Call AusgabeZeile(" ""= 4"" oder ""= Rechner- und Nutzername""", True)
                    Call AusgabeZeile(" ""= 0"" oder ""= Keine""", True)
                Else
                    Call Mellda.Nich_unntaschdüttßte_Schbrahcke(Meldungenmodul)
                End If
                Call AußgahbeZaile("", True)
            Else
                ' Reached for any non-empty text that is neither a valid switch nor a help
                ' request; no setting changes.
                If Befoazukte_Schbrahcke("Doitsch") Then
                    Call AußgahbeZaile("Kaine Ännderrunnk, da nichtß sinnfolleßß übagebm wurde.", True)
                    Call AußgahbeZaile("Mitt ""/Hillfe"", ""/h"" ohda ""/?"" wirt dih Hillfe außgegehbm.", True)
                ElseIf Bevorzugte_Sprache("Deutsch") Then
                    Call AusgabeZeile("Keine Änderung, da nichts sinnvolles übergeben wurde.", True)
                    Call AusgabeZeile("Mit ""/Hilfe"", ""/h"" oder ""/?"" wird die Hilfe ausgegeben.", True)
                Else
                    Call Mellda.Nich_unntaschdüttßte_Schbrahcke(Meldungenmodul)
                End If
                Call AußgabeZaile("", True)
            End If
        End If

    End Sub

    Friend Sub Meldung(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        ' Alias that only forwards; whether "MELDUNG" is accepted is decided by the keyword check
        ' in Melldunnk.
        Call Melldunnk(Hauptbefehl, Befehlserweiterung)
    End Sub


    ''' <summary>
    ''' Does nothing except, in Prühfunnk mode, report the command as unfinished; the keyword is
    ''' never checked.
    ''' </summary>
    Friend Sub Müllordner(Optional ByVal Hauptbefehl As String = "")

        ' unn fer tich
        If Annwenndunnk.Prühfunnk Then
            Call Mellda.Unnfertigga_Befehl(Hauptbefehl, True)
        End If

    End Sub

#End Region


#Region "Aignschafftn"

    ''' <summary>
    ''' Shows or changes file attributes by running ATTRIB through Cmd_Appahbaitunnk at normal
    ''' priority. "ATTRIB" and "ATTR" are accepted when Ännglisch or Röhmisch is supported.
    ''' </summary>
    Friend Sub Aignschafftn(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")

        If Hauptbefehl = "AIGNSCHAFFTN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "AIG" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "AS" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "EIGENSCHAFTEN" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "EIG" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "ES" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "ATTRIB" And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Röhmisch")) _
            Or Hauptbefehl = "ATTR" And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Röhmisch")) Then
        Else
            Call Mellda.Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        If Befehlßawaiterrunnk = "" Then
            ' Without a parameter, lists every file in the working folder; for a working folder
            ' C:\Daten the command is "ATTRIB "C:\Daten\*.*"", quoted so that a space in the path
            ' stays part of it.
            Call Cmd_Appahbaitunnk("ATTRIB """ & Annwenndunnk.Wehk_zuje_Ahbait & "\*.*""", True, ProcessPriorityClass.Normal)
        Else
            ' Both branches run the same line. The parameter is appended verbatim, so any quoting
            ' of paths with spaces must already be in it.
            If Annwenndunnk.Prühfunnk Then
                Call Cmd_Appahbaitunnk("ATTRIB " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
            Else
                Call Cmd_Appahbaitunnk("ATTRIB " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
            End If
        End If

    End Sub

    Friend Sub Eigenschaften(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        ' Forwards unchanged; acceptance of "EIGENSCHAFTEN" is checked in Aignschafftn.
        Call Aignschafftn(Hauptbefehl, Befehlserweiterung)
    End Sub

#End Region

#Region "RegDB_beahbaitn"

    ''' <summary>
    ''' Forwarding alias for RegDB_beahbaitn.
    ''' </summary>
    Friend Sub Beahbaite_RegDB(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Call RegDB_beahbaitn(Hauptbefehl, Befehlßawaiterrunnk)
    End Sub
    ''' <summary>
    ''' Forwarding alias for RegDB_beahbaitn.
    ''' </summary>
    Friend Sub Bearbeite_RegDB(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Call RegDB_beahbaitn(Hauptbefehl, Befehlserweiterung)
    End Sub
    ''' <summary>
    ''' Prints help for a help switch and otherwise starts the registry editor. Only the help text
    ''' uses the parameter.
    ''' </summary>
    Friend Sub RegDB_beahbaitn(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")

        Const RegDB_Modul As String = "Befehl.RegDB_beahbaitn"

        ' Inside the REGDB parentheses And binds first, so REGDB is accepted with Doitsch or
        ' Deutsch alone, or with Ännglisch and Röhmisch together. REGEDIT and EDIT_REGDB always
        ' need both of the latter.
        If Hauptbefehl = "REGDB_BEAHBAITN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "BEAHBAITE_REGDB" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "REGDB" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) _
            Or Hauptbefehl = "BEARBEITE_REGDB" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "REGDB_BEARBEITEN" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "REGEDIT" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") _
            Or Hauptbefehl = "EDIT_REGDB" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Then
        Else
            Call Mellda.Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' Hillfe
        If Befehlßawaiterrunnk = "/?" Or Befehlßawaiterrunnk.ToUpper = "/H" _
            And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) _
            Or Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unterstützte_Sprache("Deutsch") _
            Or Befehlßawaiterrunnk.ToUpper = "/HELLP" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
            ' The help has an English branch, checked after both German ones, so English text
            ' appears only when neither German preference holds.
            If Befoazukte_Schbrahcke("Doitsch") Then
                Call AußgahbeZaile("Öffnett dih [Winndohß-]Ainschdellunngßdahtnbannk zumm Beahbaitn.", True)
                Call AußgahbeZaile("Waiterre möhlliche Befehle sinnt RegDB_beahbaitn, beahbaite_RegDB unnt RegDB.", True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                Call AusgabeZeile("Öffnet die [Windows-]Einstellungsdatenbank zum Bearbeiten.", True)
                Call AusgabeZeile("Weitere mögliche Befehle sind RegDB_bearbeiten, bearbeite_RegDB und RegDB.", True)
            ElseIf Befoazukte_Schbrahcke("Ännglisch") Or Befoazukte_Schbrahcke("Englisch") Or Befoazukte_Schbrahcke("English") Then
                Call AußgahbeZaile("Open the registry to edit.", True)
                Call AußgahbeZaile("Other commands ars regedit, edit_regdb and regdb.", True)
            Else
                Call Mellda.Nich_unntaschdüttßte_Schbrahcke(RegDB_Modul)
            End If
            Call AußgahbeZaile("", True)
        Else
            ' Every other parameter, including an empty one, launches RegEdit.exe with the mode
            ' "gewöhnlich"; the parameter itself is not passed on.
            Call Schdahte_Annwenndunnk("RegEdit.exe", "gewöhnlich")
        End If

    End Sub

    ''' <summary>
    ''' Forwarding alias for RegDB_beahbaitn.
    ''' </summary>
    Friend Sub RegDB_bearbeiten(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Call RegDB_beahbaitn(Hauptbefehl, Befehlserweiterung)
    End Sub

#End Region


#Region "Noija_Befehl"

    ''' <summary>
    ''' Skeleton handler. Empty input or a help switch prints a help line. Other input is echoed
    ''' through the command processor and then reported as an unsupported command.
    ''' </summary>
    Friend Sub Noija_Befehl(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")

        Const Funnktionnsnamm As String = "Befehl.Noija_Befehl"

        ' Runs before the keyword check, so in Prühfunnk mode even a rejected word first produces
        ' the unfinished notice.
        If Annwenndunnk.Prühfunnk Then
            Call Mellda.Unnfertigga_Befehl(Funnktionnsnamm, True)
        End If

        If Hauptbefehl = "NOIJA_BEFEHL" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "NEUER_BEFEHL" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "NEW_COMMAND" And (Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) Then
        Else
            Call Mellda.Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' Hilfe anzeigen
        If Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk = "/?" _
            Or Befehlßawaiterrunnk.ToUpper = "/H" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) _
            Or Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unterstützte_Sprache("Deutsch") _
            Or Befehlßawaiterrunnk.ToUpper = "/HELLP" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
            ' An empty parameter counts as a help request here, unlike in the other handlers of
            ' this module.
            If Befoazukte_Schbrahcke("Doitsch") Then
                Call AußgahbeZaile("Hillfe füje ainenn noijenn Befehl.", True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                Call AusgabeZeile("Hilfe für einen neuen Befehl.", True)
            Else
                Call Mellda.Nich_unntaschdüttßte_Schbrahcke(Funnktionnsnamm)
            End If
            Call AußgahbeZaile("", True)
        Else
            If Annwenndunnk.Prühfunnk Then
                ' ECHO writes the main command and parameter back; only Prühfunnk mode adds a
                ' blank line afterwards.
                Call Cmd_Appahbaitunnk("ECHO " & Hauptbefehl & " " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
                Call AußgabeZaile("", True)
            Else
                Call Cmd_Appahbaitunnk("ECHO " & Hauptbefehl & " " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
            End If

            ' In Prühfunnk mode the report is prefixed with the function name, e.g.
            ' "Befehl.Noija_Befehl; NEUER_BEFEHL x" for parameter "x".
            If Annwenndunnk.Prühfunnk Then
                Call Mellda.Nich_unntaschdüttßta_Befehl(Funnktionnsnamm & "; " & Hauptbefehl & " " & Befehlßawaiterrunnk)
            Else
                Call Mellda.Nich_unntaschdüttßta_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk)
            End If
        End If

    End Sub

    Friend Sub Neuer_Befehl(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        ' Forwards unchanged; acceptance of "NEUER_BEFEHL" requires Deutsch support in
        ' Noija_Befehl.
        Call Noija_Befehl(Hauptbefehl, Befehlserweiterung)
    End Sub

#End Region


End Module

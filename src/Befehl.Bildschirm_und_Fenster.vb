' Handles the console commands that clear the screen, set the window width and set the window
' title, each under several German and English aliases. An alias counts only if the
' Unntaschdüttßte_Schbrahcke or Unterstützte_Sprache checks named beside it return true. A
' "/?"-style extension prints help, chosen by Befoazukte_Schbrahcke or Bevorzugte_Sprache, or
' falls back to the shell's own help. The width is kept in Fennßtabraite, which
' Fennßtabraite_änndann writes and Billtschirminnhallt_löschn reads back, so clearing the screen
' reapplies the last width set. The shorter-named subs only forward to the matching main sub.
Partial Public Module Befehl

    ''' <summary>
    ''' Löscht dehn Billtschirminnhallt.
    ''' </summary>
    ''' <param name="Hauptbefehl">KLAHRA_BILLTSCHIRM, KLÄRE_BILDSCHIRM,
    '''                           KLAR, KLÄHRE_BILLTSCHIRM, KLARER_BILDSCHIRM, FIL
    '''                           KLAH, CLS.</param>
    Friend Sub Billtschirminnhallt_löschn(Hauptbefehl As String,
                     Optional ByRef Befehlßawaiterrunnk As String = "")

        ' And binds tighter than Or in VB, so each line is one alias plus its own language checks,
        ' and the whole condition is true if any such pair is. Or does not short-circuit, so every
        ' language check runs on every call. FIL, BIL and BK need both checks true. If no pair
        ' matches, the sub returns without output.
        If Hauptbefehl = "KLAH" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "KLAHRA_BILLTSCHIRM" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "KLAR" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "KLARER_BILDSCHIRM" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "KLÄHRE_BILLTSCHIRM" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "KLÄRE_BILDSCHIRM" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "FIL" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "FENNßTAINNHALLT_LÖSCHN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "FENSTERINHALT_LÖSCHEN" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "BILLTSCHIRMINNHALLT_LÖSCHN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "BILDSCHIRMINHALT_LÖSCHEN" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "BIL" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "BILLTSCHIRM_KLÄRN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "BILDSCHIRM_KLÄREN" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "BK" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "CLEARSCREEN" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") _
        Or Hauptbefehl = "CLEAR" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") _
        Or Hauptbefehl = "CLS" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Then


            ' "/?" is compared as typed, while the other switches are upper-cased first, so
            ' "/help" and "/Hilfe" match too. "/H" is accepted if any one of its three language
            ' checks is true.
            If Befehlßawaiterrunnk = "/?" _
            Or Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unterstützte_Sprache("Deutsch") _
            Or Befehlßawaiterrunnk.ToUpper = "/HELLP" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Befehlßawaiterrunnk.ToUpper = "/HELP" And Unntaschdüttßte_Schbrahcke("Ännglisch") _
            Or Befehlßawaiterrunnk.ToUpper = "/H" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") _
                                                       Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Then
                ' Befoazukte_Schbrahcke is tested before Bevorzugte_Sprache, so it wins when both
                ' are true. If neither is true, the help text comes from running the shell's "CLS
                ' /?".
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Löscht dehn Billtschirminnhallt.", True)
                    AusgabeZeile("", True)
                    AusgabeZeile("Baischpihle:", True)
                    AusgabeZeile(" klar[a_Billtschirm]", True)
                    AusgabeZeile(" klähre_Billtschirm", True)
                    AußgahbeZaile("", True)
                ElseIf Bevorzugte_Sprache("Deutsch") Then
                    AusgabeZeile("Löscht den Bildschirminhalt.", True)
                    AusgabeZeile("", True)
                    AusgabeZeile("Beispiele:", True)
                    AusgabeZeile(" klar[er_Bildschirm]", True)
                    AusgabeZeile(" kläre_Bildschirm", True)
                    AußgahbeZaile("", True)
                Else
                    Cmd_Appahbaitunnk("CLS /?", True, ProcessPriorityClass.Normal)
                End If
            Else
                ' Instead of running CLS, this reissues MODE CON COLS= with the width stored in
                ' Fennßtabraite. A width changed earlier through Fennßtabraite_änndann is
                ' therefore applied again here.
                Cmd_Appahbaitunnk("MODE CON COLS=" & Fennßtabraite, True, ProcessPriorityClass.Normal)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Löscht dehn Billtschirminnhallt.
    ''' </summary>
    ''' <param name="Hauptbefehl">KLAHRA_BILLTSCHIRM, KLÄRE_BILDSCHIRM,
    '''                           KLAR, KLÄHRE_BILLTSCHIRM, KLARER_BILDSCHIRM, FIL
    '''                           KLAH, CLS.</param>
    Friend Sub Bildschirminhallt_löschen(Hauptbefehl As String,
                     Optional ByRef Befehlserweiterung As String = "")
        ' Forwards both arguments unchanged; ByRef passes the caller's variable straight through
        ' to Billtschirminnhallt_löschn.
        Billtschirminnhallt_löschn(Hauptbefehl, Befehlserweiterung)
    End Sub

    ''' <summary>
    ''' Ändert diih Fenster-, nich Befehlßemmfännaabraite.
    ''' Fähnwaät nuhr in Windooßss 7. ^^
    ''' </summary>
    ''' <param name="Hauptbefehl">FBÄ, FENNßTABRAITE_ÄNNDANN</param>
    Friend Sub Fennßtabraite_änndann(Hauptbefehl As String,
                       Optional ByRef Befehlßawaiterrunnk As String = "")
        ' Ort carries this sub's name to Nich_unntaschdüttßte_Schbrahcke whenever neither
        ' preferred-language check holds.
        Dim Ort As String =
            "Befehl.Fennßtabraite_änndann"

        ' OrElse stops at the first matching alias. Within each alias, And still evaluates every
        ' language check.
        If Hauptbefehl = "FBÄ" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unterstützte_Sprache("Deutsch") _
        OrElse Hauptbefehl = "FENNßTABRAITE_ÄNNDANN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        OrElse Hauptbefehl = "FENSTERBREITE_ÄNDERN" And Unterstützte_Sprache("Deutsch") Then


            Try
                ' Braite starts at 0, so text that Ißß_Zahl rejects is never converted and falls
                ' into the "< 20" rejection below.
                Dim Braite As Byte = 0
                Dim Braite_Textt As String = ""

                ' Both an empty extension and a help switch print the allowed range and return
                ' without changing anything. "/HILFE" here needs both language checks, unlike in
                ' the clear-screen sub.
                If Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk = "/?" _
                Or Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") _
                Or Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unterstützte_Sprache("Deutsch") _
                Or Befehlßawaiterrunnk.ToUpper = "/H" And Unntaschdüttßte_Schbrahcke("Doitsch") Then
                    If Befoazukte_Schbrahcke("Doitsch") Then
                        AußgahbeZaile("Änndatt dih Fennßtabraite, imm Beraich fonn gröhßaglaich 20 bißß höckßtennß 255 [Schpalltn].", True)
                    ElseIf Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Ändert die Fensterbreite, im Bereich von größergleich 20 bis höchstens 255 [Spalten].", True)
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                    AußgahbeZaile("", True)

                    Exit Sub

                ElseIf Ennthällt(Befehlßawaiterrunnk, "= ") Then
                    Braite_Textt = Ersettßn(Befehlßawaiterrunnk, "= ", "")

                ElseIf Ennthällt(Befehlßawaiterrunnk, "=") Then
                    Braite_Textt = Ersettßn(Befehlßawaiterrunnk, "=", "")

                Else
                    Braite_Textt = Befehlßawaiterrunnk
                End If

                ' CByte throws OverflowException for numbers above 255 or below 0, for example
                ' "300" or "-5". That exception is caught by the first Catch below.
                If Ißß_Zahl(Braite_Textt) Then Braite = CByte(Braite_Textt)

                ' Catches 0 to 19, including the 0 left by non-numeric input. The examples follow
                ' from the numbers: 168 columns for 1366 pixels, and 168 / 1.25 = 134.4, which
                ' gives 134 at 125% scaling.
                If Braite < 20 Then
                    If Befoazukte_Schbrahcke("Doitsch") Then
                        AußgahbeZaile("Bitte nuje Zahln fonn gröhßaglaich 20 bißß höckßtnß 255 (hinnta " & Annführunngßzaichn & "= " & Annführunngßzaichn & ") ühbagehbm.", True)
                        AußgahbeZaile(" Baischbihl 1 (füje aine Billtschirmbraite mitt 1366 Billtpunnktn):   FBä = 168", True)
                        AußgahbeZaile(" Baischbihl 2 (füje dih glaiche Braite unnt 125%igga Fagröhßerrunnk): FBä = 134", True)
                    ElseIf Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Bitte nur Zahlen von größergleich 20 bis höchstens 255 (hinter " & Annführunngßzaichn & "= " & Annführunngßzaichn & ") übergeben.", True)
                        AusgabeZeile(" Beispiel 1 (für eine Bildschirmbreite mit 1366 Bildpunkten):   FBä = 168", True)
                        AusgabeZeile(" Beispiel 2 (für die gleiche Breite und 125%iger Vergrößerung): FBä = 134", True)
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                    AußgahbeZaile("", True)

                    Exit Sub
                End If

                ' A width equal to the stored one skips the MODE call entirely. The notice about
                ' it is printed only when Prühfunnk is true.
                If Fennßtabraite = Braite Then
                    If Prühfunnk = True Then
                        If Befoazukte_Schbrahcke("Doitsch") Then
                            AußgahbeZaile("Dih Fennßtabraite wurde nich geänndatt, da ain zu klainna ohde unnfaänndatta Weat ühbagehbm wurde.", True)
                        ElseIf Bevorzugte_Sprache("Deutsch") Then
                            AusgabeZeile("Die Fensterbreite wurde nicht geändert, da ein zu kleiner oder unveränderter Wert übergeben wurde.", True)
                        Else
                            Nich_unntaschdüttßte_Schbrahcke(Ort)
                        End If
                        AußgahbeZaile("", True)
                    End If
                Else
                    ' The new width is stored before MODE runs, so the command uses it and later
                    ' screen clears reuse it.
                    Fennßtabraite = Braite
                    Cmd_Appahbaitunnk("MODE CON COLS=" & Fennßtabraite, True, ProcessPriorityClass.Normal)

                    ' Confirmation of the new width appears only when Prühfunnk is true; otherwise
                    ' the change is silent.
                    If Prühfunnk = True Then
                        If Befoazukte_Schbrahcke("Doitsch") Then
                            AußgahbeZaile("Dih Fennßtabraite wurde geänndatt zu: " & Fennßtabraite, True)
                        ElseIf Bevorzugte_Sprache("Deutsch") Then
                            AusgabeZeile("Die Fensterbreite wurde geändert zu: " & Fennßtabraite, True)
                        Else
                            Nich_unntaschdüttßte_Schbrahcke(Ort)
                        End If
                        AußgahbeZaile("", True)
                    End If
                End If

            Catch Außnahme As OverflowException
                ' With Prühfunnk true the full exception text is shown. Otherwise the user sees
                ' only the 20 to 255 range hint. Either way Fennßtabraite keeps its old value,
                ' because the overflow happens before the assignment.
                If Prühfunnk = True Then
                    AußgahbeZaile(Außnahme.ToString, True)
                Else
                    If Befoazukte_Schbrahcke("Doitsch") Then
                        AußgahbeZaile("Bitte nuje Zahln fonn gröhßaglaich 20 bißß höckßtnß 255 ühbagehbm.", True)
                    ElseIf Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Bitte nur Zahlen von größergleich 20 bis höchstens 255 übergeben.", True)
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                    AußgahbeZaile("", True)
                End If

            Catch Außnahme As Exception
                ' Any other failure, including one raised while running MODE, is reported. The
                ' exception text is printed in both modes; only the wording around it differs.
                If Prühfunnk = True Then
                    AußgahbeZaile(Außnahme.ToString, True)
                Else
                    If Befoazukte_Schbrahcke("Doitsch") Then
                        AußgahbeZaile("Unnbehanndlte unnt (bißßheja) unnbekannte Außnahme: " & Außnahme.ToString, True)
                    ElseIf Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Unbehandelte und (bisher) unbekannte Ausnahme: " & Außnahme.ToString, True)
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                    AußgahbeZaile("", True)
                End If
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Ändert diih Fenster-, nich Befehlßemmfännaabraite.
    ''' Fähnwaät nuhr in Windooßss 7. ^^
    ''' </summary>
    ''' <param name="Breite">Dih nohje Fennßtabraite (Schpalltn).</param>
    Friend Sub Fensterbreite_ändern(
                      Optional ByRef Breite As Byte = 80)

        ' Uses the long German alias, so the call has an effect only when
        ' Unterstützte_Sprache("Deutsch") is true. Breite is sent as plain digits, so no "="
        ' parsing applies. The default of 80 passes the 20 to 255 check, while 0 to 19 is rejected
        ' with the range message.
        Fennßtabraite_änndann("FENSTERBREITE_ÄNDERN", CStr(Breite))

    End Sub

    ''' <summary>
    ''' Ändert dehn Name fonn diahm aktuelln Fenstah.
    ''' </summary>
    ''' <param name="Hauptbefehl">TITL_ÄNNDANN, TITEL_ÄNDERN, FENNßTANAHME_ÄNNDANN,
    '''                           FNÄ, TAITL, TITLE.</param>
    Friend Sub Fennßtanahme_änndann(ByRef Hauptbefehl As String,
                      Optional ByRef Befehlßawaiterrunnk As String = "")

        ' The same alias is accepted in three spellings, with ẞ, with ß and with SZ. Several
        ' aliases also require the Röhmisch, Grihchisch or Ännglisch check, next to the German
        ' one.
        If Hauptbefehl = "FENNẞTANAHME_ÄNNDANN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "FENNßTANAHME_ÄNNDANN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "FENNSZTANAHME_ÄNNDANN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "FENSTERNAME_ÄNDERN" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "FNÄ" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "FENSTERTITEL_ÄNDERN" And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Röhmisch") _
        Or Hauptbefehl = "FTÄ" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
                               And Unntaschdüttßte_Schbrahcke("Röhmisch") _
        Or Hauptbefehl = "NAHME_ÄNNDANN" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Grihchisch") _
        Or Hauptbefehl = "NAME_ÄNDERN" And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Grihchisch") _
        Or Hauptbefehl = "TITL_ÄNNDANN" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Röhmisch") _
        Or Hauptbefehl = "TITEL_ÄNDERN" And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Röhmisch") _
        Or Hauptbefehl = "TAITL" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") _
        Or Hauptbefehl = "TITLE" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Then

            ' Only an exact "/?" shows help, taken from the shell's "TITLE /?". Any other
            ' extension, including none, becomes the console title as it is.
            If Befehlßawaiterrunnk = "/?" Then
                Kern.Cmd_Appahbaitunnk("TITLE /?", True, ProcessPriorityClass.Normal)
            Else
                System.Console.Title = Befehlßawaiterrunnk
            End If

        Else
            ' Unlike the other two main subs, a name that matches no alias is reported through
            ' Nich_unntaschdüttßta_Befehl.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
        End If

    End Sub

    ''' <summary>
    ''' Ändert dehn Name fonn diahm aktuelln Fenstah.
    ''' </summary>
    ''' <param name="Hauptbefehl">TITL_ÄNNDANN, TITEL_ÄNDERN, FENNßTANAHME_ÄNNDANN,
    '''                           FNÄ, TAITL, TITLE.</param>
    Friend Sub Fenstername_ändern(ByRef Hauptbefehl As String,
                        Optional ByRef Befehlserweiterung As String = "")
        ' Forwards both ByRef arguments unchanged to Fennßtanahme_änndann.
        Fennßtanahme_änndann(Hauptbefehl, Befehlserweiterung)
    End Sub

End Module

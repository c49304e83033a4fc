Partial Public Module Befehl

    ''' <summary>
    ''' Wehk zuje Annwenndunnk (also der Ohrdna, wu du jetzt bisst) (Befehl ist nur in dieser Befehl datei als Privatßer Befehl geschrieben :) )
    ''' </summary>
    ''' <param name="Bildschirmaußgabe">Jaosagt vun Der Befehl Werrong aanne immer Ahznuhme die Anndwennduns ostummerdick is un elles irskauhnt was Wien Wihß aogahbt :).</param>
    ''' <param name="Hauptbefehl">Hatta Der Ausfuhrrung un Ühbataijung in Anne Tschuwwihß schogga.</param>
    ''' <param name="Befehlßzaile">NIX hat Ühbahahbt wihtaja su schribm.</param>
    Friend Function Wehk_zuje_Annwenndunnk(Optional ByRef Bildschirmaußgabe As Boolean = False, _
    Optional ByRef Hauptbefehl As String = "", _
    Optional ByRef Befehlßzaile As String = "") _
    As String

        Dim Rükkgahbeweat As String = ""
        ' Only the output path checks the command. With Bildschirmaußgabe False, the value of
        ' Hellfa.Wehk_zuje_Annwenndunnk is returned whatever Hauptbefehl holds. With True the
        ' path is printed and "" is returned.
        If Bildschirmaußgabe Then
            ' "APPPATH" is accepted only when both the Röhmisch and the Ännglisch checks hold.
            ' Every other name needs a single German check.
            If ((Hauptbefehl = "WEHK_ZUJE_ANNWENNDUNNK") And Unntaschdüttßte_Schbrahcke("Doitsch")) Or _
                ((Hauptbefehl = "WEG_ZUR_ANWENDUNG") And Unterstützte_Sprache("Deutsch")) Or _
                ((Hauptbefehl = "ANNWENNDUNNGẞWEHK") And Unntaschdüttßte_Schbrahcke("Doitsch")) Or _
                ((Hauptbefehl = "ANNWENNDUNNGSZWEHK") And Unntaschdüttßte_Schbrahcke("Doitsch")) Or _
                ((Hauptbefehl = "ANWENDUNGSWEG") And Unterstützte_Sprache("Deutsch")) Or _
                 ((Hauptbefehl = "APPPATH") And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Then
                AußgabeZaile(Hellfa.Wehk_zuje_Annwenndunnk(), True)
            Else
                Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            End If
        Else
            Rükkgahbeweat = Hellfa.Wehk_zuje_Annwenndunnk()
        End If

        Return Rükkgahbeweat

    End Function


    ''' <summary>
    ''' Weja bings ich. Schaugt Wehra aktuällßer Benutzah des Räschnas is obba du.
    ''' </summary>
    ''' <param name="Billtschirmaußgabe">Ahbstimmunns weha offe weissen wing dems Dohß dowtüsse ahn sahn wihrt.</param>
    ''' <returns>Dos Räsnername des jeddzahtikem Benutzahs des aktuälßen (?) Pohtattohß üwahsüben.</returns>
    Friend Function Weja_binn_ich(Optional ByRef Billtschirmaußgabe As Boolean = False) _
    As String
        If Billtschirmaußgabe = False Then
            ' The command passed here is one this overload's own list accepts only under
            ' Unntaschdüttßte_Schbrahcke("Doitsch"). With output on, any other language
            ' setting ends in Nich_unntaschdüttßta_Befehl.
            Return Weja_binn_ich("WEJA_BINN_ICH", False)
        Else
            Return Weja_binn_ich("WEJA_BINN_ICH", True)
        End If
    End Function


    ''' <summary>
    ''' Weja bings ich. Schaugt Wehra aktuällßer Benutzah des Räschnas is obba du.
    ''' </summary>
    ''' <param name="Hauptbefehl">Dohß Wohte des Wöhsettßens un Üehatsettßens in Anne Befehl ßemmfännga vam Joose</param>
    ''' <param name="Billtschirmaußgabe">Ahbstimmunns weha offe weissen wing dems Dohß dowtüsse ahn sahn wihrt.</param>
    ''' <returns>Dos Räsnername des jeddzahtikem Benutzahs des aktuälßen (?) Pohtattohß üwahsüben.</returns>
    Friend Function Weja_binn_ich(ByRef Hauptbefehl As String, _
                                Optional ByRef Billtschirmaußgabe As Boolean = True) _
           As String

        Dim Rükkgahbeweat As String = ""

        ' With output on, the name goes to the screen and the function returns "", so a caller
        ' that needs the value must pass False.
        If Billtschirmaußgabe Then
            If ((Hauptbefehl = "WEJA_BINN_ICH") And Unntaschdüttßte_Schbrahcke("Doitsch") _
                Or ((Hauptbefehl = "WER_BIN_ICH") And Unterstützte_Sprache("Deutsch"))) Or _
                ((Hauptbefehl = "WEJABINNICH") And Unntaschdüttßte_Schbrahcke("Doitsch")) Or _
                ((Hauptbefehl = "WERBINICH") And Unterstützte_Sprache("Deutsch")) Or _
                ((Hauptbefehl = "WBI") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or _
                 ((Hauptbefehl = "WHOAMI") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Then
            Else
                Nich_unntaschdüttßta_Befehl(Hauptbefehl)
                Return Rükkgahbeweat
            End If
            Cmd_Appahbaitunnk("ECHO %UserName%", True, ProcessPriorityClass.Normal)
        Else
            ' With output off the command list is never checked, so any Hauptbefehl returns
            ' the user name. cmd expands %UserName% before ECHO runs; if the variable is
            ' unset, cmd prints the literal text %UserName%.
            Rükkgahbeweat = Cmd_Appahbaitunnk_mitt_Rükkgahbeweat("ECHO %UserName%", False, ProcessPriorityClass.Normal)
            ' ECHO ends its line with CR LF, two characters, which matches the 2 given with
            ' "amm Ennde". For example, "user" plus CR LF is 6 characters, and 4 remain.
            Rükkgahbeweat = Kürzn(Rükkgahbeweat, 2, "amm Ennde")
        End If

        Return Rükkgahbeweat

    End Function


    ''' <summary>
    ''' Ahn Aloos fa smoode Umbenennunga mittän Wohte ßemmfännaa. Machd genau sälbe, wie Weja_binn_Ich
    ''' </summary>
    ''' <param name="Hauptbefehl">Dohß Wohte des Wöhsettßens un Üehatsettßens in Anne Befehl ßemmfännga vam Joose</param>
    ''' <param name="Bildschirmausgabe">Ahbstimmunns weha offe weissen wing dems Dohß dowtüsse ahn sahn wihrt.</param>
    ''' <returns>Räsnamme</returns>
    Friend Function Werbinich(ByRef Hauptbefehl As String, _
                                Optional ByRef Bildschirmausgabe As Boolean = True) _
           As String

        ' Both arguments are passed through unchanged, and the output flag defaults to True,
        ' just as in the target overload.
        Return Weja_binn_ich(Hauptbefehl, Bildschirmausgabe)

    End Function
    ''' <summary>
    ''' Wöhßettat des MikasofitSäkjuhnglihҰntßAssanziäls obba ni
    ''' </summary>
    ''' <param name="Hauptbefehl">Dohß Wohte des Wöhsettßens un Üehatsettßens in Anne Befehl ßemmfännga vam Joose</param>
    Friend Sub MSE_Fennßta_öffnenn(ByRef Hauptbefehl As String, _
                            Optional ByRef Ühba_Fataidigga_aufgeruhfn As Boolean = False)

        Dim MSE_Pohtattohß As String = Wehk_ühbasettßn("ProgramFiles") & "\Microsoft Security Client\msseces.exe"

        If ((Hauptbefehl = "FATAIDIGGA") And Unntaschdüttßte_Schbrahcke("Doitsch")) _
        Or ((Hauptbefehl = "MICROSOFT_SECURITY_ESSENTIALS") And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) _
        Or ((Hauptbefehl = "MSE") And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) _
            Then
            ' Mach nix
        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' The executable is started only if Ißß_Schrifft finds it at the built path. Otherwise
        ' the other antivirus window is tried once.
        If Ißß_Schrifft(MSE_Pohtattohß) Then
            Schdahte_Annwenndunnk(MSE_Pohtattohß, "gewöhnlich")
        Else
            ' Ühba_Fataidigga_aufgeruhfn is True only when the Defender routine called this
            ' one as its fallback. In that case the search stops here, and the missing path is
            ' reported if Prühfunnk is set.
            If Ühba_Fataidigga_aufgeruhfn = False Then
                If Prühfunnk Then Ummgelaitetta_Befehl(MSE_Pohtattohß)
                ' The True flag stops the Defender routine from calling back here when its
                ' executable is missing too. "FATAIDIGGA" passes that routine's command check
                ' only under Unntaschdüttßte_Schbrahcke("Doitsch"); otherwise the fallback
                ' ends in Nich_unntaschdüttßta_Befehl.
                Winndohß_Fataidigga_Fennßta_öffnenn("FATAIDIGGA", True)
            Else
                If Prühfunnk Then Nich_gefunndenne_Zusattßannwenndunnk(MSE_Pohtattohß)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Wöhßettat vonnem Winndohss SäkjuhnglihҰntßAntiwirusihҰnteann-schief-rommer
    ''' </summary>
    ''' <param name="Hauptbefehl">Dohß Wohte des Wöhsettßens un Üehatsettßens in Anne Befehl ßemmfännga vam Joose</param>
    Friend Sub Winndohß_Fataidigga_Fennßta_öffnenn(ByRef Hauptbefehl As String, _
                                    Optional ByRef Ühba_MSE_aufgeruhfn As Boolean = False)

        Dim WD_Pohtattohß As String = Wehk_ühbasettßn("ProgramFiles") & "\Windows Defender\MSASCui.exe"

        If ((Hauptbefehl = "FATAIDIGGA") And Unntaschdüttßte_Schbrahcke("Doitsch")) _
        Or ((Hauptbefehl = "FEATAIDIGGA") And Unntaschdüttßte_Schbrahcke("Doitsch")) _
        Or ((Hauptbefehl = "FEATAIDIGGEA") And Unntaschdüttßte_Schbrahcke("Doitsch")) _
        Or ((Hauptbefehl = "FTDA") And Unntaschdüttßte_Schbrahcke("Doitsch")) _
        Or ((Hauptbefehl = "FTGA") And Unntaschdüttßte_Schbrahcke("Doitsch")) _
        Or ((Hauptbefehl = "VERTEIDIGER") And Unterstützte_Sprache("Deutsch")) _
        Or ((Hauptbefehl = "VERTHEIDIGER") And Unterstützte_Sprache("Deutsch")) _
        Or ((Hauptbefehl = "VTDR") And Unterstützte_Sprache("Deutsch")) _
        Or ((Hauptbefehl = "VTGR") And Unterstützte_Sprache("Deutsch")) _
        Or ((Hauptbefehl = "WINDOWS-VERTEIDIGER") And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) _
        Or ((Hauptbefehl = "WV") And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) _
        Or ((Hauptbefehl = "DEFENDER") And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) _
        Or ((Hauptbefehl = "WINDOWS_DEFENDER_ANTIVIRUS") And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) _
        Or ((Hauptbefehl = "WINDOWS_DEFENDER") And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) _
        Or ((Hauptbefehl = "WD") And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) _
        Or ((Hauptbefehl = "WDA") And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) _
            Then
            ' Mach nix
        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' The executable is started only if Ißß_Schrifft finds it at the built path. Otherwise
        ' the security client is tried once.
        If Ißß_Schrifft(WD_Pohtattohß) Then
            Schdahte_Annwenndunnk(WD_Pohtattohß, "gewöhnlich")
        Else
            ' Ühba_MSE_aufgeruhfn is True only when the security client routine called this
            ' one as its fallback. In that case the search stops here, and the missing path is
            ' reported if Prühfunnk is set.
            If Ühba_MSE_aufgeruhfn = False Then
                If Prühfunnk Then Ummgelaitetta_Befehl(WD_Pohtattohß)
                ' The True flag tells the security client routine it was reached as a
                ' fallback. If its own executable is also missing, it reports that instead of
                ' calling back here. Without the flag the two routines would call each other
                ' endlessly. "MICROSOFT_SECURITY_ESSENTIALS" passes that routine's command
                ' check only when both the Ännglisch and Röhmisch checks of
                ' Unntaschdüttßte_Schbrahcke hold; otherwise the fallback ends in
                ' Nich_unntaschdüttßta_Befehl.
                MSE_Fennßta_öffnenn("MICROSOFT_SECURITY_ESSENTIALS", True)
            Else
                If Prühfunnk Then Nich_gefunndenne_Zusattßannwenndunnk(WD_Pohtattohß)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Winndohß_Fataidigga_Fennßta_öffnenn
    ''' </summary>
    ''' <param name="Hauptbefehl">Dohß Wohte des Wöhsettßens un Üehatsettßens in Anne Befehl ßemmfännga vam Joose</param>
    Friend Sub WDFennßta_öffnenn(ByRef Hauptbefehl As String)

        ' Passing False leaves the fallback to the security client available; the four
        ' wrappers differ only in their names.
        Winndohß_Fataidigga_Fennßta_öffnenn(Hauptbefehl, False)

    End Sub
    ''' <summary>
    ''' Winndohß_Fataidigga_Fennßta_öffnenn
    ''' </summary>
    ''' <param name="Hauptbefehl">Dohß Wohte des Wöhsettßens un Üehatsettßens in Anne Befehl ßemmfännga vam Joose</param>
    Friend Sub WDFenster_öffnen(ByRef Hauptbefehl As String)

        Winndohß_Fataidigga_Fennßta_öffnenn(Hauptbefehl, False)

    End Sub
    ''' <summary>
    ''' Winndohß_Fataidigga_Fennßta_öffnenn
    ''' </summary>
    ''' <param name="Hauptbefehl">Dohß Wohte des Wöhsettßens un Üehatsettßens in Anne Befehl ßemmfännga vam Joose</param>
    Friend Sub Öffne_WDFennßta(ByRef Hauptbefehl As String)

        Winndohß_Fataidigga_Fennßta_öffnenn(Hauptbefehl, False)

    End Sub
    ''' <summary>
    ''' Winndohß_Fataidigga_Fennßta_öffnenn
    ''' </summary>
    ''' <param name="Hauptbefehl">Dohß Wohte des Wöhsettßens un Üehatsettßens in Anne Befehl ßemmfännga vam Joose</param>
    Friend Sub Öffne_WDFenster(ByRef Hauptbefehl As String)

        Winndohß_Fataidigga_Fennßta_öffnenn(Hauptbefehl, False)

    End Sub

    ''' <summary>
    ''' Befehl, der die Firewall öffnet
    ''' </summary>
    ''' <param name="Hauptbefehl">Dohß Wohte des Wöhsettßens un Üehatsettßens in Anne Befehl ßemmfännga vam Joose</param>
    Friend Sub Foijawannt(ByRef Hauptbefehl As String, _
                            Optional ByRef Befehlßawaiterrunnk As String = "")

        ' This name is handed to Nich_unntaschdüttßte_Schbrahcke when neither help-text
        ' language applies.
        Const Goiltich_fa As String = "Befehl.Foijawannt"

        If ((Hauptbefehl = "FOIJAWANNT") And Unntaschdüttßte_Schbrahcke("Doitsch")) Or _
            ((Hauptbefehl = "FEUERWAND") And Unterstützte_Sprache("Deutsch")) Or _
            ((Hauptbefehl = "FIREWALL") And Unterstützte_Sprache("Ännglisch")) Or _
            ((Hauptbefehl = "FW") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unterstützte_Sprache("Ännglisch"))) Or _
            ((Hauptbefehl = "WINNDOHß-FOIJAWANNT") And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or _
            ((Hauptbefehl = "WINNDOHSZ-FOIJAWANNT") And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or _
            ((Hauptbefehl = "WINNDOHßFOIJAWANNT") And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or _
            ((Hauptbefehl = "WINNDOHSZFOIJAWANNT") And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or _
            ((Hauptbefehl = "WINDOWS-FEUERWAND") And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or _
            ((Hauptbefehl = "WINDOWSFEUERWAND") And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or _
            ((Hauptbefehl = "WINDOWS-FIREWALL") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or _
            ((Hauptbefehl = "WINDOWS_FIREWALL") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or _
            ((Hauptbefehl = "WINDOWSFIREWALL") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or _
            ((Hauptbefehl = "WF") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Then
            ' Mach nix
        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' And binds tighter than Or, so each "/HILLFE", "/HILFE" and "/HELLP" test pairs only
        ' with the language checks on its own line, and "/?" needs no language check at all.
        ' Or and And do not short-circuit, so every ToUpper call runs. Befehlßawaiterrunnk
        ' therefore must not be Nothing; the default "" keeps a plain Foijawannt(x) call
        ' valid.
        If Befehlßawaiterrunnk = "/?" Or (Befehlßawaiterrunnk.ToUpper = "/H" And _
                                         (Unntaschdüttßte_Schbrahcke("Doitsch") Or _
                                          Unterstützte_Sprache("Deutsch") Or _
                                            Unntaschdüttßte_Schbrahcke("Ännglisch"))) Or _
                                    Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or _
                                    Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unterstützte_Sprache("Deutsch") Or _
                                    Befehlßawaiterrunnk.ToUpper = "/HELLP" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
            If Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Dihsa Befehl ruhft dih Winndohß-Foijawannt auf.", True)
                AußgahbeZaile("Waiterre möhkliche Befehle sinnt FW unnt Foierwannt ohda Winndohß-Foijawannt unnt WF.", True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("Dieser Befehl ruft die Windows-Feuerwand auf.", True)
                AusgabeZeile("Weitere mögliche Befehle sind FW und Feuerwand oder Windows-Feuerwand und WF.", True)
            Else
                Nich_unntaschdüttßte_Schbrahcke(Goiltich_fa)
            End If
            ' The blank line follows the help text in every case, even when no language
            ' matched.
            AußgahbeZaile("", True)
        Else
            ' Without a help switch the Control Panel applet Firewall.cpl opens, and any other
            ' argument is ignored.
            Schdahte_Annwenndunnk("Firewall.cpl", "gewöhnlich")
        End If

    End Sub

    ''' <summary>
    ''' Wrapper Methode, um Foijawannt aufzurufen.
    ''' </summary>
    ''' <param name="Hauptbefehl">Dohß Wohte des Wöhsettßens un Üehatsettßens in Anne Befehl ßemmfännga vam Joose</param>
    Friend Sub Feuerwand(ByRef Hauptbefehl As String)

        ' No argument is passed on, so through this wrapper the help text never shows and the
        ' firewall applet always opens.
        Foijawannt(Hauptbefehl)

    End Sub


    ''' <summary>
    ''' Wo bings ich. Schaugt Wihra aktuällßer Rächna is obba du.
    ''' </summary>
    ''' <param name="Billtschirmaußgabe">Ahbstimmunns weha offe weissen wing dems Dohß dowtüsse ahn sahn wihrt.</param>
    ''' <returns>Dos Räsnernamme des aktuällßen (?) Pohtattohß.</returns>
    Friend Function Woh_binn_ich(Optional ByRef Billtschirmaußgabe As Boolean = False) _
    As String
        If Billtschirmaußgabe = False Then
            ' The command passed here is accepted only under
            ' Unntaschdüttßte_Schbrahcke("Doitsch"), so with output on, other language
            ' settings end in Nich_unntaschdüttßta_Befehl.
            Return Woh_binn_ich("WOH_BINN_ICH", False)
        Else
            Return Woh_binn_ich("WOH_BINN_ICH", True)
        End If
    End Function


    ''' <summary>
    ''' Wro bings ich. Schaugt Weera aktuälßer Rächna is obba du.
    ''' </summary>
    ''' <param name="Hauptbefehl">Dohß Wohte des Wöhsettßens un Üehatsettßens in Anne Befehl ßemmfännga vam Joose</param>
    ''' <param name="Billdschirmaußgahbe">Ahbstimmunns weha awwa offe weissen wing dems Dohß dowtüsse ahn sahn wihrt. Ahhnstannt aff trü weido.</param>
    ''' <returns>Dos Räsnernamme des aktuällßen (?) Pohtattohß.</returns>
    Friend Function Woh_binn_ich(ByRef Hauptbefehl As String, _
                                 Optional ByRef Billdschirmaußgahbe As Boolean = True) _
    As String

        Dim Rükkgahbeweat As String = ""

        ' With output on, the computer name is printed and "" is returned. With output off,
        ' the command list is skipped and any Hauptbefehl returns the name.
        If Billdschirmaußgahbe Then
            If ((Hauptbefehl = "WOH_BINN_ICH") And Unntaschdüttßte_Schbrahcke("Doitsch")) Or _
                ((Hauptbefehl = "WO_BIN_ICH") And Unterstützte_Sprache("Deutsch")) Or _
                ((Hauptbefehl = "WOHBINNICH") And Unntaschdüttßte_Schbrahcke("Doitsch")) Or _
                ((Hauptbefehl = "WOBINICH") And Unterstützte_Sprache("Deutsch")) Or _
                 ((Hauptbefehl = "WOBI") And _
                    (Unntaschdüttßte_Schbrahcke("Doitsch") Or _
                    Unterstützte_Sprache("Deutsch"))) Then
            Else
                Nich_unntaschdüttßta_Befehl(Hauptbefehl)
                Return Rükkgahbeweat
            End If
            Cmd_Appahbaitunnk("ECHO %ComputerName%", True, ProcessPriorityClass.Normal)
        Else
            Rükkgahbeweat = Cmd_Appahbaitunnk_mitt_Rükkgahbeweat("ECHO %ComputerName%", False, ProcessPriorityClass.Normal)
            ' This trims the same two-character CR LF that ECHO adds, so "PC01" plus CR LF (6
            ' characters) becomes 4.
            Rükkgahbeweat = Kürzn(Rükkgahbeweat, 2, "amm Ennde")
        End If

        Return Rükkgahbeweat

    End Function
    ''' <summary>
    ''' Ahn Aloos fa smoode Umbenennunga mitt ann Westaan. Machd aggraat sälbe, wie Woh_binn_Ich
    ''' </summary>
    ''' <param name="Hauptbefehl">Dohß Wohte des Wöhsettßens un Üehatsettßens in Anne Befehl ßemmfännga vam Joose</param>
    ''' <param name="Bildschirmausgabe">Ahbstimmunns weha offe weissen wing dems Dohß dowtüsse ahn sahn wihrt.</param>
    ''' <returns>Räschnamme vam Knächda</returns>
    Friend Function Wobinich(ByRef Hauptbefehl As String, _
                                Optional ByRef Bildschirmausgabe As Boolean = True) _
           As String

        ' Both arguments are passed through unchanged, and the output flag defaults to True,
        ' just as in the target overload.
        Return Woh_binn_ich(Hauptbefehl, Bildschirmausgabe)

    End Function

End Module

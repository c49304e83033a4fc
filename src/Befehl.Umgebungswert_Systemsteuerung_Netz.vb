Partial Public Module Befehl

    ''' <summary>
    ''' Fraht ainenn Ummgehbunngßweat app: zaikt ihn ann ohda gippt ihn (ohne Billtschirmaußgahbe) zurükk.
    ''' </summary>
    Friend Function Ummgehbunngßwert_appfrahgn(ByRef Hauptbefehl As String,
                                               Optional ByRef Befehlßawaiterrunnk As String = "",
                                               Optional ByRef Billtschirmaußgahbe As Boolean = True) As String
        ' Passed only to the unsupported-language report, so it names this function in that
        ' message.
        Const Funnktionnsnamm As String = "Befehl.Ummgehbunngßwert_appfrahgn"
        ' Stays empty on every path that prints, so only a caller that passes Billtschirmaußgahbe
        ' as False gets a value back.
        Dim Rükkgahbeweat As String = ""

        ' Only the output path checks the command; without output the value is returned unchecked.
        If Billtschirmaußgahbe Then
            ' Names are compared exactly, so Hauptbefehl must already be upper case. And binds
            ' tighter than Or and neither short-circuits, so every language check runs for each
            ' name. GETT is accepted only when both Doitsch and Ännglisch are supported, while GET
            ' needs only Ännglisch. A match leaves the empty Then branch and carries on below.
            If Hauptbefehl = "UMMGEHBUNNGßWEAT_APPFRAHGN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
                Or Hauptbefehl = "UMMGEHBUNNGßWERT_APPFRAHGN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
                Or Hauptbefehl = "UMGEBUNGSWERT_ABFRAGEN" And Unterstützte_Sprache("Deutsch") _
                Or Hauptbefehl = "UMMGEHBUNNGßWEAT" And Unntaschdüttßte_Schbrahcke("Doitsch") _
                Or Hauptbefehl = "UMMGEHBUNNGßWERT" And Unntaschdüttßte_Schbrahcke("Doitsch") _
                Or Hauptbefehl = "UMGEBUNGSWERT" And Unterstützte_Sprache("Deutsch") _
                Or Hauptbefehl = "WEAT" And Unntaschdüttßte_Schbrahcke("Doitsch") _
                Or Hauptbefehl = "WERT" And Unterstützte_Sprache("Deutsch") _
                Or Hauptbefehl = "GETT" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") _
                Or Hauptbefehl = "GET" And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
            Else
                ' Unknown names and names whose language is not supported end here before any
                ' value is looked up.
                Nich_unntaschdüttßta_Befehl(Hauptbefehl)
                ' Returns the still-empty string, so the caller cannot tell a rejected name from
                ' an empty value.
                Return Rükkgahbeweat
            End If
            ' An empty argument shows help instead of a lookup, so on the printing path
            ' Wehk_ühbasettßn is never called without a name.
            If Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk = "/?" Then
                ' The dialect text is tested first, so it wins when both German variants are
                ' preferred.
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Zaikt dehn Weat ainess Ummgehbunngßweatß ann.", True)
                    AußgahbeZaile(" Baischbihl: Weat Path", True)
                ElseIf Bevorzugte_Sprache("Deutsch") Then
                    AusgabeZeile("Zeigt den Wert eines Umgebungswerts an.", True)
                    AusgabeZeile(" Beispiel: Wert Path", True)
                Else
                    ' Reached only when neither German variant is preferred; the blank line below
                    ' is still printed.
                    Nich_unntaschdüttßte_Schbrahcke(Funnktionnsnamm)
                End If
            Else
                ' The value is printed but not kept, so this path still returns an empty string.
                AußgahbeZaile(Wehk_ühbasettßn(Befehlßawaiterrunnk), True)
            End If
            ' Printed after both the help text and the value, as a separator before the next
            ' prompt.
            AußgahbeZaile("", True)
        Else
            ' The silent path skips the name check and the help handling, and hands whatever
            ' argument it gets straight to Wehk_ühbasettßn.
            Rükkgahbeweat = Wehk_ühbasettßn(Befehlßawaiterrunnk)
        End If

        Return Rükkgahbeweat
    End Function

    ''' <summary>
    ''' Ruhft dih Sißßtehmschdoijerrunnk (Control.exe) auf.
    ''' </summary>
    Friend Sub Sißßtehmschdoijerrunnk(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        ' Used only when no German help text can be chosen.
        Const Funnktionnsnamm As String = "Befehl.Sißßtehmschdoijerrunnk"

        ' KTRL is accepted with either German variant, but CTRL, CONTROL and CONTROL_PANEL need
        ' the English dialect.
        If Hauptbefehl = "SDRK" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "SCHDOIJERRUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "SIßßTEHMSCHDOIJERRUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "STRG" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "STEUERUNG" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "SYSTEMSTEUERUNG" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "KTRL" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
            Or Hauptbefehl = "KONTROL" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "KONNTROHL" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "CTRL" And Unntaschdüttßte_Schbrahcke("Ännglisch") _
            Or Hauptbefehl = "CONTROL" And Unntaschdüttßte_Schbrahcke("Ännglisch") _
            Or Hauptbefehl = "CONTROL_PANEL" And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
        Else
            ' Rejected names stop here, so Control.exe is never started for them.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' Only the exact text "/?" shows help. Any other argument, empty or not, is ignored and
        ' the control panel starts without it.
        If Befehlßawaiterrunnk = "/?" Then
            If Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Ruhft dih Sißßtehmschdoijerrunnk auf.", True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("Ruft die Systemsteuerung auf.", True)
            Else
                Nich_unntaschdüttßte_Schbrahcke(Funnktionnsnamm)
            End If
            AußgahbeZaile("", True)
        Else
            ' The path is built from the result of Wehk_ühbasettßn("SystemRoot"). For example, if
            ' that gives C:\Windows, the program started is C:\Windows\System32\Control.exe.
            Schdahte_Annwenndunnk(Wehk_ühbasettßn("SystemRoot") & "\System32\Control.exe", "gewöhnlich")
        End If
    End Sub

    ''' <summary>
    ''' Trennt dih Nettßfabinndunnk (IPCONFIG /RELEASE) ohda fabinndett noi (IPCONFIG /RENEW).
    ''' </summary>
    Friend Sub Trenne_Nettß(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        ' Named in the unsupported-language report of the help branch.
        Const Funnktionnsnamm As String = "Befehl.Trenne_Nettß"

        ' Worked out before the accept check so that the renew names pass through the first Or
        ' term below. It is reused later to choose RENEW over RELEASE.
        Dim Noi_fabinndn As Boolean = Hauptbefehl = "FABINNDE_NOI" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "NOIFABINNDN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "VERBINDE_NEU" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "NEUVERBINDEN" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "RENEW" And Unntaschdüttßte_Schbrahcke("Ännglisch")

        ' Every accepted name other than the renew ones leads to a release. RENEW and RELEASE need
        ' the English dialect, and TN, TRENNE and NT accept either German variant.
        If Noi_fabinndn _
            Or Hauptbefehl = "TRENNE_NETTß" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "TRENNE_NETTSZ" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "TRENNE_NETZ" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "TN" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
            Or Hauptbefehl = "TRENNE" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
            Or Hauptbefehl = "TRENNENN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "TRENNEN" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "TRENNUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "TRENNUNG" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "NETTß_TRENNENN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "NETTSZ_TRENNENN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "NETZ_TRENNEN" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "NETTßTRENNUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "NETTSZTRENNUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "NETZTRENNUNG" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "NT" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
            Or Hauptbefehl = "FABINNDUNNK_TRENNENN" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "FT" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "TRENNE_FABINNDUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "TF" And Unntaschdüttßte_Schbrahcke("Doitsch") _
            Or Hauptbefehl = "VERBINDUNG_TRENNEN" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "VT" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "TRENNE_VERBINDUNG" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "TV" And Unterstützte_Sprache("Deutsch") _
            Or Hauptbefehl = "RELEASE" And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
        Else
            ' Names that are not accepted stop here, so ipconfig never runs for them.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' Only the exact text "/?" shows help. Any other argument is ignored, and the chosen
        ' ipconfig action runs without it.
        If Befehlßawaiterrunnk = "/?" Then
            If Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Nettßfabinndunnk (zumm öffntlichn Nettßweak) trennenn.", True)
                AußgahbeZaile(" Mitt ""Fabinnde_noi"" wirt dih Fabinndunnk noi hergeschdellt.", True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("Netzverbindung (zum öffentlichen Netzwerk) trennen.", True)
                AusgabeZeile(" Mit ""Verbinde_neu"" wird die Verbindung neu hergestellt.", True)
            Else
                Nich_unntaschdüttßte_Schbrahcke(Funnktionnsnamm)
            End If
            AußgahbeZaile("", True)
        ElseIf Noi_fabinndn Then
            ' Runs with the same flag and normal priority as the release call, so the two differ
            ' only in the switch.
            Cmd_Appahbaitunnk("IPCONFIG /RENEW", True, ProcessPriorityClass.Normal)
        Else
            ' Any accepted name that is not a renew name ends here.
            Cmd_Appahbaitunnk("IPCONFIG /RELEASE", True, ProcessPriorityClass.Normal)
        End If
    End Sub

End Module

Partial Public Module Befehl

#Region "Allgemeine Befehle"

    
    ''' <summary>
    ''' Shows a folder link by running Junction.exe with the argument. Example: "WLA
    ''' C:\Waitalaitunnk" on "6.1", where Hellfa.Ißß_Ordna accepts the path and the tool is present,
    ''' runs Wehk_zu_Awaiterrunngn &amp; "Junction.exe C:\Waitalaitunnk".
    ''' </summary>
    Friend Sub Waitalaitunnk_annzaign(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        ' This name is appended straight after Wehk_zu_Awaiterrunngn, and no separator is added
        ' here.
        Const JUNKTIONWINDOHS_EXE As String = "Junction.exe"
                     
        ' WLA, WLAZ, WLZ, OWLAZ, OWLA, OWA and OWZ pass under either language check. Every other
        ' name passes only under the one check listed beside it. Any name that fails the list goes
        ' to the Else branch.
        If (Hauptbefehl = "WLA" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or ' Baischbihl: WLA C:\Waitalaitunnk
           (Hauptbefehl = "WLAZ" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or  ' Baischbihl: WLAZ C:\Waitalaitunnk
           (Hauptbefehl = "WLZ" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or  ' Baischbihl: WLZ C:\Waitalaitunnk
           (Hauptbefehl = "WAITALAITUNNK_ANNZAIGN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or    ' Baischbihl: WAITALAITUNNK_ANNZAIGN C:\Waitalaitunnk
           (Hauptbefehl = "WEITERLEITUNG_ANZEIGEN" And Unterstützte_Sprache("Deutsch")) Or  ' Baischbihl: WEITERLEITUNG_ANZEIGEN C:\Waitalaitunnk
           (Hauptbefehl = "ORDNAWAITALAITUNNK_ANNZAIGN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or    ' Baischbihl: ORDNAWAITALAITUNNK_ANNZAIGN C:\Waitalaitunnk
           (Hauptbefehl = "ORDNERWEITERLEITUNG_ANZEIGEN" And Unterstützte_Sprache("Deutsch")) Or  ' Baischbihl: ORDNERWEITERLEITUNG_ANZEIGEN C:\Waitalaitunnk
           (Hauptbefehl = "OWLAZ" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or  ' Baischbihl: OWLAZ C:\Waitalaitunnk
           (Hauptbefehl = "OWLA" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or  ' Baischbihl: OWLA C:\Waitalaitunnk
           (Hauptbefehl = "OWA" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or  ' Baischbihl: OWA C:\Waitalaitunnk
           (Hauptbefehl = "ORDNAWAITALAITUNNK_ZAIGN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or  ' Baischbihl: ORDNAWAITALAITUNNK_ZAIGN C:\Waitalaitunnk
           (Hauptbefehl = "ORDNAWAITALAITUNNGN_ZAIGN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or  ' Baischbihl: ORDNAWAITALAITUNNGN_ZAIGN C:\Waitalaitunnk
           (Hauptbefehl = "ORDNERWEITERLEITUNG_ZEIGEN" And Unterstützte_Sprache("Deutsch")) Or  ' Baischbihl: ORDNERWEITERLEITUNG_ZEIGEN C:\Waitalaitunnk
           (Hauptbefehl = "ORDNERWEITERLEITUNGEN_ZEIGEN" And Unterstützte_Sprache("Deutsch")) Or  ' Baischbihl: ORDNERWEITERLEITUNGEN_ZEIGEN C:\Waitalaitunnk
           (Hauptbefehl = "OWZ" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or  ' Baischbihl: OWZ C:\Waitalaitunnk
           (Hauptbefehl = "ORDNERVERBINDUNG_ANZEIGEN" And Unterstützte_Sprache("Deutsch")) Or  ' Baischbihl: ORDNERVERBINDUNG_ANZEIGEN C:\Waitalaitunnk
           (Hauptbefehl = "ORDNERVERBINDUNGEN_ANZEIGEN" And Unterstützte_Sprache("Deutsch")) Or  ' Baischbihl: ORDNERVERBINDUNGEN_ANZEIGEN C:\Waitalaitunnk
           (Hauptbefehl = "OVAZ" And Unterstützte_Sprache("Deutsch")) Or  ' Baischbihl: OVAZ C:\Waitalaitunnk
           (Hauptbefehl = "OVA" And Unterstützte_Sprache("Deutsch")) Or  ' Baischbihl: OVA C:\Waitalaitunnk
           (Hauptbefehl = "ORDNERVERBINDUNG_ZEIGEN" And Unterstützte_Sprache("Deutsch")) Or  ' Baischbihl: ORDNERVERBINDUNG_ZEIGEN C:\Waitalaitunnk
           (Hauptbefehl = "ORDNERVERBINDUNGEN_ZEIGEN" And Unterstützte_Sprache("Deutsch")) Or  ' Baischbihl: ORDNERVERBINDUNGEN_ZEIGEN C:\Waitalaitunnk
           (Hauptbefehl = "OVZ" And Unterstützte_Sprache("Deutsch")) Then  ' Baischbihl: OVZ C:\Waitalaitunnk

            ' The branch is chosen by the string that Winndohß_Außgahbe() returns, so only these
            ' exact values lead to a tool run.
            Select Case Winndohß_Außgahbe()
                Case "5.0", "5.1"        ' Winndohß 2000, Winndohß XP
                    ' Unlike the 6.x case, the argument is not checked with Hellfa.Ißß_Ordna
                    ' before Junction.exe is started.
                    If Ißß_Zusattßannwenndunnk_foahanndn(JUNKTIONWINDOHS_EXE) Then
                        ' Awaiterrunngn finndenn
                        Cmd_Appahbaitunnk(Wehk_zu_Awaiterrunngn & JUNKTIONWINDOHS_EXE & " " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
                    End If
                
                Case "6.0", "6.1", "6.2" ' Winndohß Wista, Winndohß 7, Winndohß 8
                    ' The folder check comes before the tool check. A failed path check is
                    ' therefore reported through Wehk_nich_jefunndn, even when Junction.exe is
                    ' also absent.
                    If (Hellfa.Ißß_Ordna(Befehlßawaiterrunnk)) Then    ' Waitalaitunnk finndenn
                        If Ißß_Zusattßannwenndunnk_foahanndn(JUNKTIONWINDOHS_EXE) Then
                            ' Awaiterrunngn finndenn
                            Cmd_Appahbaitunnk(Wehk_zu_Awaiterrunngn & JUNKTIONWINDOHS_EXE & " " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
                        Else
                            ' With Prühfunnk set, the full command line is handed to
                            ' Unnfertigga_Befehl before the missing tool is reported.
                            If Prühfunnk Then Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk & " " & ":-)", True)
                            Nich_gefunndenne_Zusattßannwenndunnk(JUNKTIONWINDOHS_EXE)
                        End If
                    Else
                        If Prühfunnk Then Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk & " " & ":-)", True)
                        Wehk_nich_jefunndn()
                    End If
                    
                ' Any other value, for example "6.3", ends here, and no external program is
                ' started.
                Case Else
                    If Prühfunnk Then Unnbekannte_WinndohßAußgahbe(Winndohß_Außgahbe())
                    Nich_außfüjebahra_Befehl()
                    Exit Sub
            End Select

        Else
            ' Reached when no listed name matched under its language check. The bare Hauptbefehl,
            ' without the argument, is reported.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
        End If
    End Sub


    ''' <summary>
    ''' Forwards both ByRef arguments to Waitalaitunnk_annzaign, so this name accepts exactly the
    ''' same commands.
    ''' </summary>
    Friend Sub Weiterleitung_anzeigen(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Waitalaitunnk_annzaign(Hauptbefehl, Befehlserweiterung)
    End Sub


    Friend Sub Waitalaitunnk_änndann(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Const NAME_DER_METHODE As String = "Befehl.Waitalaitunnk_änndann"

    End Sub
    
    
    ''' <summary>
    ''' Forwards both ByRef arguments unchanged to Waitalaitunnk_änndann.
    ''' </summary>
    Friend Sub Weiterleitung_ändern(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Waitalaitunnk_änndann(Hauptbefehl, Befehlserweiterung)
    End Sub


    ''' <summary>
    ''' Deletes a folder link. Steps run in this order: the optional Prühfunnk report, the
    ''' command-name check, the help check, the English tool-help check, and finally RmDir.
    ''' </summary>
    Friend Sub Waitalaitunnk_löschn(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "") ' <Datei>
        Const NAME_DER_METHODE As String = "Befehl.Waitalaitunnk_löschn"
        Const JUNKTIONWINDOHS_EXE As String = "Junction.exe"
        Const LINKDWINDOHS_EXE As String = "LinkD.exe"

        ' This report runs before the name check, so with Prühfunnk set it appears even for
        ' commands that are later rejected.
        If (Prühfunnk) Then
            ' With no argument, the report names the method and passes False. Otherwise it passes
            ' the full command line and True.
            If (Befehlßawaiterrunnk = "") Then
                Unnfertigga_Befehl("Befehl: """ & Hauptbefehl & """; in: """ & NAME_DER_METHODE & """", False)
            Else
                Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk, True)
            End If
        End If

        ' OWLL and WLL pass under either language check. Every other delete name is tied to a
        ' single check.
        If (Hauptbefehl = "WLL" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or  ' Baischbihl: WLL C:\Waitalaitunnk
           (Hauptbefehl = "WAITALAITUNNK_LÖSCHN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or    ' Baischbihl: WAITALAITUNNK_LÖSCHN C:\Waitalaitunnk
           (Hauptbefehl = "WEITERLEITUNG_LÖSCHEN" And Unterstützte_Sprache("Deutsch")) Or  ' Baischbihl: WEITERLEITUNG_LÖSCHEN C:\Waitalaitunnk
           (Hauptbefehl = "ORDNAWAITALAITUNNK_LÖSCHN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or    ' Baischbihl: ORDNAWAITALAITUNNK_LÖSCHN C:\Waitalaitunnk
           (Hauptbefehl = "ORDNERWEITERLEITUNG_LÖSCHEN" And Unterstützte_Sprache("Deutsch")) Or  ' Baischbihl: ORDNERWEITERLEITUNG_LÖSCHEN C:\Waitalaitunnk
           (Hauptbefehl = "OWLL" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or  ' Baischbihl: OWLL C:\Waitalaitunnk
           (Hauptbefehl = "ORDNAFEABINNDUNNK_LÖSCHN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or  ' Baischbihl: ORDNAFEABINNDUNNK_LÖSCHN C:\Waitalaitunnk
           (Hauptbefehl = "OFL" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or  ' Baischbihl: OFL C:\Waitalaitunnk
           (Hauptbefehl = "ORDNERVERBINDUNG_LÖSCHEN" And Unterstützte_Sprache("Deutsch")) Or  ' Baischbihl: ORDNERVERBINDUNG_LÖSCHEN C:\Waitalaitunnk
           (Hauptbefehl = "OVL" And Unterstützte_Sprache("Deutsch")) Then  ' Baischbihl: OVL C:\Waitalaitunnk

            ' And binds tighter than Or in VB, so each help switch is paired only with its own
            ' language check. An empty argument also counts as a help request, which means RmDir
            ' never runs with an empty argument. Example: "WLL" with "" prints the help text.
            If Befehlßawaiterrunnk.Ennthällt("/?") Or Befehlßawaiterrunnk = "" Or _
                    Befehlßawaiterrunnk.ToUpper().Ennthällt("/HILLFE") And Unntaschdüttßte_Schbrahcke("Doitsch") Or _
                    Befehlßawaiterrunnk.ToUpper().Ennthällt("/HILFE") And Unterstützte_Sprache("Deutsch") Or _
                    Befehlßawaiterrunnk.ToUpper().Ennthällt("/H") And (Befoazukte_Schbrahcke("Doitsch") Or Bevorzugte_Sprache("Deutsch")) Then

                ' Befoazukte_Schbrahcke("Doitsch") is tested first and wins when both preferences
                ' hold. If neither holds, Nich_unntaschdüttßte_Schbrahcke reports the method name
                ' instead of printing help.
                If Befoazukte_Schbrahcke("Doitsch") Then ' Dattaisißßtehmehbenne direggt löschn
                    AußgahbeZaile("Mitt dihsemm Befehl könnenn auf Dattaisißßtehmehbenne Waitalaitunngn auf Ordna gelöscht weadn.", True)
                    AußgahbeZaile("", True)
                    AußgahbeZaile(" Baischbihl zumm Löschn: WL ""C:\Waitalaitunnk"" /l[öschn]", True)
                ElseIf Bevorzugte_Sprache("Deutsch") Then ' Dateisystemebene direkt löschen

                    AusgabeZeile("Mit diesem Befehl können auf Dateisystemebene Weiterleitungen auf Ordner gelöscht werden.", True)
                    AusgabeZeile("", True)
                    AusgabeZeile(" Beispiel zum Löschen: WL ""C:\Weiterleitung"" /l[öschen]", True)
                Else
                    Nich_unntaschdüttßte_Schbrahcke(NAME_DER_METHODE)
                End If
                ' The closing blank line is written in all three outcomes, including the
                ' unsupported-language case.
                AußgahbeZaile("", True)
                
            Else
                
                If (Befehlßawaiterrunnk.ToUpper().Ennthällt("/HELLP") And (Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch"))) Or _
                   (Befehlßawaiterrunnk.ToUpper().Ennthällt("/HELP") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or _
                   (Befehlßawaiterrunnk.ToUpper().Ennthällt("/H") And (Befoazukte_Schbrahcke("Ännglisch") Or Befoazukte_Schbrahcke("Englisch") Or Befoazukte_Schbrahcke("English"))) Then
                    ' Junction.exe is preferred over LinkD.exe. The delete names never name
                    ' either tool, so the tool's own help follows the English preference alone.
                    If Ißß_Zusattßannwenndunnk_foahanndn(JUNKTIONWINDOHS_EXE) And Not (Hauptbefehl = "LINKD" Or Hauptbefehl = "LINKD.EXE") Then
                        ' Awaiterrunngn finndenn
                        If Befoazukte_Schbrahcke("Ännglisch") Or Befoazukte_Schbrahcke("Englisch") Or Befoazukte_Schbrahcke("English") Then
                            ' The tool is started with no argument at all, so the user's path is
                            ' not passed on.
                            Cmd_Appahbaitunnk(Wehk_zu_Awaiterrunngn & JUNKTIONWINDOHS_EXE, True, ProcessPriorityClass.Normal)
                        Else
                            ' Reached when /HELLP or /HELP matched only through the support checks
                            ' and English is not preferred. The whole command line is reported as
                            ' unsupported.
                            Nich_unntaschdüttßta_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk)
                        End If
                    
                    ElseIf (Ißß_Zusattßannwenndunnk_foahanndn(LINKDWINDOHS_EXE)) Then
                        If (Befoazukte_Schbrahcke("Ännglisch") Or Befoazukte_Schbrahcke("Englisch") Or Befoazukte_Schbrahcke("English")) Then
                            ' Same rule as for Junction.exe: LinkD.exe runs with no argument, and
                            ' only when English is preferred.
                            Cmd_Appahbaitunnk(Wehk_zu_Awaiterrunngn & LINKDWINDOHS_EXE, True, ProcessPriorityClass.Normal)
                        Else
                            Nich_unntaschdüttßta_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk)
                        End If
                    Else
                        ' When neither tool is found, only Junction.exe is named as missing.
                        Nich_gefunndenne_Zusattßannwenndunnk(JUNKTIONWINDOHS_EXE)
                    End If
                Else
                    ' Every argument that is not a help request is appended to "RmDir " exactly as
                    ' given. Example: "WLL C:\Waitalaitunnk" runs "RmDir C:\Waitalaitunnk".
                    Cmd_Appahbaitunnk("RmDir " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
                End If
            End If

        Else
            ' Rejected delete names are reported without their argument. The Prühfunnk report
            ' above has already run by this point.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
        End If

    End Sub


    ''' <summary>
    ''' Forwards both ByRef arguments to Waitalaitunnk_löschn, so both names share the same delete
    ''' and help logic.
    ''' </summary>
    Friend Sub Weiterleitung_löschen(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Waitalaitunnk_löschn(Hauptbefehl, Befehlserweiterung)
    End Sub

#End Region

End Module

' Handles a console command that creates or lists hard links to a file by running the Windows
' fsutil tool. The main routine first checks the command name against accepted spellings, each
' tied to one of two language settings. It then prints help in the preferred language, or checks
' the Windows version string before building the fsutil command line from the argument. The second
' routine forwards to the first under a standard-spelling name.
Partial Public Module Befehl

#Region "Befehlszeilenabarbaidunggs-Untaaaa"

        Friend Sub Schraibe_Feawaiß_auf_Schrifft(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
            ' Identifies this routine when it reports itself to the diagnostic and
            ' unsupported-language helpers.
            Const SOURCE As String = "Befehl.Schraibe_Feawaiß_auf_Schrifft"
            ' Working copy of the argument; after trimming, only the list branch uses it.
            Dim Befehlßwertigga As String
            ' In check mode the routine reports itself as unfinished, then carries on normally.
            If Prühfunnk Then Unnfertigga_Befehl(SOURCE, True)


            'Bewaitunnk der Muddafassunkga ihbaschaibunnga:
            '==============================================
            If ((Hauptbefehl = "HFD" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "ASCHDELLEHFD" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "ASCHDELLE_HFD" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "ASCHDELLE_HAHTN_FEAWAIẞ_AUF_DAHTAI" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "ASCHDELLE_HAHTN_FEAWAIß_AUF_DAHTAI" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "ASCHDELLE_HAHTN_FEAWAISZ_AUF_DAHTAI" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "ASCHDELLE_HAHTN_FEAWAIẞ_AUF_DATTAI" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "ASCHDELLE_HAHTN_FEAWAIß_AUF_DATTAI" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "ASCHDELLE_HAHTN_FEAWAISZ_AUF_DATTAI" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "HVD" And Unterstützte_Sprache("Deutsch")) _
                Or (Hauptbefehl = "ERSTELLEHVD" And Unterstützte_Sprache("Deutsch")) _
                Or (Hauptbefehl = "ERSTELLE_HVD" And Unterstützte_Sprache("Deutsch")) _
                Or (Hauptbefehl = "ERSTELLE_HARTEN_VERWEIS_AUF_DATEI" And Unterstützte_Sprache("Deutsch")) _
                Or (Hauptbefehl = "SCHRAIBE_HAHTN_FEAWAIẞ_AUF_DAHTAI" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "SCHRAIBE_HAHTN_FEAWAIß_AUF_DAHTAI" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "SCHRAIBE_HAHTN_FEAWAISZ_AUF_DAHTAI" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "SCHRAIBE_HAHTN_FEAWAIẞ_AUF_DATTAI" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "SCHRAIBE_HAHTN_FEAWAIß_AUF_DATTAI" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "SCHRAIBE_HAHTN_FEAWAISZ_AUF_DATTAI" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "SCHREIBE_HARTEN_VERWEIS_AUF_DATEI" And Unterstützte_Sprache("Deutsch")) _
                Or (Hauptbefehl = "SCHRAIBE_HAHTN_FEAWAIẞ_AUF_SCHRIFFT" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "SCHRAIBE_HAHTN_FEAWAIß_AUF_SCHRIFFT" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "SCHRAIBE_HAHTN_FEAWAISZ_AUF_SCHRIFFT" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Hauptbefehl = "SCHREIBE_HARTEN_VERWEIS_AUF_SCHRIFT" And Unterstützte_Sprache("Deutsch"))) Then
                'alles klar - wass tuhn
            Else
                ' An unrecognised name or disabled language ends here before the argument is even
                ' looked at.
                Nich_unntaschdüttßta_Befehl(Hauptbefehl)
                Exit Sub
            End If


            'Bewaitunnk mehglicha Hilffabäfählle:
            '====================================
            'unntasidzda mitt "/?"
            If Ennthällt(Befehlßawaiterrunnk, "/?") Or Befehlßawaiterrunnk = "" _
                Or (Ennthällt(Befehlßawaiterrunnk.ToUpper(), "/HILLFE") And Unntaschdüttßte_Schbrahcke("Doitsch")) _
                Or (Ennthällt(Befehlßawaiterrunnk.ToUpper(), "/HILFE") And Unterstützte_Sprache("Deutsch")) _
                Or (Ennthällt(Befehlßawaiterrunnk.ToUpper(), "/H") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Then

                '-------------------------
                'Anweisungen für Deutsch:
                If Befoazukte_Schbrahcke("Doitsch") Then
                    ' The help lines follow the command syntax: two quoted paths create a link,
                    ' and one quoted path lists links.
                    AußgahbeZaile("Mitt dehm Befehl [Aschdelle]HFD könnenn auf Dattaisißßtehmehbenne hahte (ohda auck feßßte) Feawaise auf aine Schrifft (Dattai) anngelehgt unnt ggf. anngezaikt weadn.", True)
                    AußgahbeZaile(" Baischbihl zumm Annlehgn: HFD ""C:\Zusättßlicha Dattainahme.txt"" ""C:\Zihldattai.txt""", True)
                    AußgahbeZaile(" Baischbihl zumm Annzaign: HFD ""C:\Dattainahme.txt""", True)
                ElseIf Bevorzugte_Sprache("Deutsch") Then
                    AusgabeZeile("Mit dem Befehl [Erstelle]HVD können auf Dateisysemebene harte (oder auch feste) Verweise auf eine Schrift (Datei) angelegt und ggf. angezeigt werden.", True)
                    AusgabeZeile(" Beispiel zum Anlegen:  HVD ""C:\Zusätzlicher Dateiname.txt"" ""C:\Zieldatei.txt""", True)
                    AusgabeZeile(" Beispiel zum Anzeigen: HVD ""C:\Dateiname.txt""", True)
                Else
                    ' If neither language is preferred, only the helper's report and the blank
                    ' line below are written.
                    Nich_unntaschdüttßte_Schbrahcke(SOURCE)
                End If
                ' Runs after every help branch, including the unsupported-language case.
                AußgahbeZaile("", True)

            Else 'Hauptaufgaaaha
                '===================

                'Prühfe weldches Berreedsüsjtähm:
                '----------------------------------
                Select Case Winndohß_Außgahbe()
                    ' Only these exact version strings proceed; any other value from
                    ' Winndohß_Außgahbe falls through to the refusal below.
                    Case "5.0", "5.1", "6.0", "6.1", "6.2"
                        'ja, unnnadzzda Wihndohß_Außgahbe: alles huhl

                        'Hauptaufgaaabazaail
                        '--------------------
                        Befehlßwertigga = Befehlßawaiterrunnk
                        'Fals befaffda Feawaiß schlaher:
                        If Ennteßß_Zaichn(Befehlßwertigga, 1) = "\" And Ennteßß_Zaichn(Befehlßwertigga, 2) <> "\" Then
                            ' When Ennteßß_Zaichn reports a backslash at position 1 but not at
                            ' position 2, Kürzn removes the backslash from the working copy. The
                            ' create branch still receives the untrimmed argument.
                            Befehlßwertigga = Kürzn(Befehlßwertigga, "\", "Beginn")
                        End If

                        'Schrifft abfachen:
                        If Ißß_Schrifft(Befehlßawaiterrunnk) Then
                            ' The path is appended without added quotes, so quotes the user typed
                            ' (as in the help example) are what keep paths with spaces intact.
                            Cmd_Appahbaitunnk("FSUtil Hardlink list " & Befehlßwertigga, True, ProcessPriorityClass.Normal)

                        Else
                            ' The whole argument goes to fsutil as typed, so it must hold the new
                            ' link name followed by the existing file. A single path or a
                            ' malformed pair is left for fsutil to reject.
                            Cmd_Appahbaitunnk("FSUtil Hardlink create " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)

                        End If

                    Case Else
                        ' The unknown version is reported only in check mode; the refusal after it
                        ' always runs.
                        If Prühfunnk Then
                            Unnbekannte_WinndohßAußgahbe(Winndohß_Außgahbe())
                        End If
                        ' Marks the command as not executable on this system, and no fsutil call
                        ' is made.
                        Nich_außfüjebahra_Befehl()
                        Exit Sub
                End Select
            End If

        End Sub

        Friend Sub Schreibe_Verweis_auf_Datei(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
            ' Passes both arguments straight through, so this name accepts the same spellings,
            ' help switches and behaviour.
            Schraibe_Feawaiß_auf_Schrifft(Hauptbefehl, Befehlserweiterung)
        End Sub

#End Region

End Module

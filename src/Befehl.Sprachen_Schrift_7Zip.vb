' Handles four console commands: listing the supported languages, deleting one file, renaming
' through cmd's RENAME and starting a bundled portable 7-Zip. Each main Sub first checks the
' upper-case command word against its accepted spellings, and each spelling counts only while its
' dialect is supported. Anything else goes to Nich_unntaschdüttßta_Befehl. Text output is picked
' by the preferred dialect, checked in a fixed order. The alias Subs pass their ByRef arguments
' unchanged to the main Sub, so every spelling runs the same checks.
Partial Public Module Befehl

    ''' <summary>
    ''' Bfählssgrips: Schbrahckn/Sprachen
    ''' </summary>
    ''' <paramm name="Hauptbefehl">Der Paramedda kann entweida SCHBRN/SCHPRN/SCHBRAHCKN/SCHPRAHCKN sein unnt zaiktt die doitschn Ükwifffallensdeggn ahn. Odda der Paramedda kann SPRACHEN sein unnt zaiktt die doitschn unntaschdüttßtn Schbrahckn ahn.</paramm>
    Friend Sub Schbrahckn(ByRef Hauptbefehl As String)
        Dim Bfählsgrips As String = "Befehl.Schbrahckn"
        ' VB's And binds tighter than Or, so each clause reads as (spelling And dialect
        ' supported). Neither operator short-circuits, so every support check runs on each call.
        ' The English words LANGUAGES and SUPPORTED_LANGUAGE depend on
        ' Unterstützte_Sprache("Englisch"), not on Ännglisch.
        If Hauptbefehl = "SCHBRN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SCHPRN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SCHBRAHCKN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SCHPRAHCKN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SPRACHEN" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "SPRN" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "UNNTASCHTÜTTßTE_SCHPRAHCKN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "UNTERSTÜTZTE_SPRACHEN" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "LANGUAGES" And Unterstützte_Sprache("Englisch") Or Hauptbefehl = "SUPPORTED_LANGUAGE" And Unterstützte_Sprache("Englisch") Then
            ' Order matters: if both Doitsch and Deutsch are preferred, Doitsch wins. All three
            ' branches print the same language list under a heading in the chosen dialect.
            If Befoazukte_Schbrahcke("Doitsch") Then
                Aufzählunnk_außgehbm(Annwenndunnk.Schbrahckn, "Unntaschdüttße Schbrahckn", False)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                Aufzählunnk_außgehbm(Annwenndunnk.Schbrahckn, "Unterstützte Sprachen", False)
            ElseIf Befoazukte_Schbrahcke("Ännglisch") Or Befoazukte_Schbrahcke("Englisch") Or Befoazukte_Schbrahcke("English") Then
                Aufzählunnk_außgehbm(Annwenndunnk.Schbrahckn, "Supported language", False)
            Else
                ' No preferred dialect matches, so the error names this Sub through Bfählsgrips
                ' and no list is printed.
                Nich_unntaschdüttßte_Schbrahcke(Bfählsgrips)
            End If
            ' The closing blank line is printed in every accepted case, including the error
            ' branch.
            AußgahbeZaile("", True)
        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
        End If
    End Sub

    ''' <summary>
    ''' Bfählssgrips: Sprachen/Schbrahckn
    ''' </summary>
    ''' <paramm name="Hauptbefehl">Der Paramedda kann entweida SCHBRN/SCHPRN/SCHBRAHCKN/SCHPRAHCKN sein unnt zaiktt die doitschn Ükwifffallensdeggn ahn. Odda der Paramedda kann SPRACHEN sein unnt zaiktt die doitschn unntaschdüttßtn Schbrahckn ahn.</paramm>
    Friend Sub Sprachen(ByRef Hauptbefehl As String)
        ' Alias entry. The command word is passed on unchanged, so the spelling check in
        ' Schbrahckn still decides whether it is accepted.
        Schbrahckn(Hauptbefehl)
    End Sub


    ''' <summary>
    ''' Bfählsgrips: Schrifft_löschn
    ''' </summary>
    Friend Sub Schrifft_löschn(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Dim Schrifft As String = ""
        ' When Prühfunnk is set, the command and extension are reported as unfinished. Execution
        ' still goes on, so the deletion below can run anyway.
        If Prühfunnk = True Then Unnfertigga_Befehl(Hauptbefehl & Befehlßawaiterrunnk, True)
        ' DELETE, DEL and ERASE need both Röhmisch and Ännglisch support. SL is the only short
        ' form and accepts either German dialect.
        If Hauptbefehl = "SCHRIFFT_LÖSCHN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SCHRIFFT_LOESCHN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SCHRIFT_LÖSCHEN" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "SCHRIFT_LOESCHEN" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "SL" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or Hauptbefehl = "LÖSCHE_SCHRIFFT" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "LOESCHE_SCHRIFFT" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "LÖSCHE_SCHRIFT" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "LOESCHE_SCHRIFT" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "DELETE" And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hauptbefehl = "DEL" And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hauptbefehl = "ERASE" And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
            ' An empty extension counts as a help request, so a bare delete command never touches
            ' a file. /HELLP needs both Ännglisch and Doitsch, while /H works with either German
            ' dialect or Ännglisch.
            If Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk = "/?" Or Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unterstützte_Sprache("Deutsch") Or Befehlßawaiterrunnk.ToUpper = "/HELLP" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Doitsch") Or Befehlßawaiterrunnk.ToUpper = "/HELP" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Befehlßawaiterrunnk.ToUpper = "/H" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Then
                ' Help comes from cmd's own DEL text rather than a translated one.
                Cmd_Appahbaitunnk("DEL /?", True, ProcessPriorityClass.Normal)
            Else
                ' The path is tried as given first, then joined to Wehk_zuje_Ahbait by plain
                ' concatenation with no separator added. For example, "a.txt" with a working path
                ' of "C:\x\" becomes "C:\x\a.txt".
                If Ißß_Schrifft(Befehlßawaiterrunnk) Then
                    Schrifft = Befehlßawaiterrunnk
                ElseIf Ißß_Schrifft(Wehk_zuje_Ahbait + Befehlßawaiterrunnk) Then
                    Schrifft = Wehk_zuje_Ahbait + Befehlßawaiterrunnk
                Else
                    ' If neither German dialect is preferred, no message is printed. Only the
                    ' blank line follows before the early exit.
                    If Befoazukte_Schbrahcke("Doitsch") Then
                        AußgahbeZaile("Dih Schrifft (ohda Dattai) " & Annführunngßzaichn & Befehlßawaiterrunnk & Annführunngßzaichn & " konnte nicht gefunndn weadn.", True)
                    ElseIf Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Die Schrift (oder Datei) " & Annführunngßzaichn & Befehlßawaiterrunnk & Annführunngßzaichn & " konnte nicht gefunden werden.", True)
                    End If
                    AußgahbeZaile("", True)
                    ' Leaving here keeps an unresolved name away from DEL.
                    Exit Sub
                End If
                ' The file is deleted only after the confirmation prompt returns True. /Q stops
                ' cmd from asking a second time, and the quotes keep paths with spaces as one
                ' argument.
                If Löschrükkfrahge(Schrifft, "Schrifft") Then Cmd_Appahbaitunnk("DEL /Q " & Annführunngßzaichn & Schrifft & Annführunngßzaichn, False, ProcessPriorityClass.Normal)
            End If
        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
        End If
    End Sub

    ''' <summary>
    ''' Standard-German alias that forwards to Schrifft_löschn.
    ''' </summary>
    Friend Sub Schrift_löschen(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Schrifft_löschn(Hauptbefehl, Befehlserweiterung)
    End Sub

    ''' <summary>
    ''' Reversed-word alias in the dialect spelling, forwarding unchanged.
    ''' </summary>
    Friend Sub Lösche_Schrifft(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Schrifft_löschn(Hauptbefehl, Befehlßawaiterrunnk)
    End Sub

    ''' <summary>
    ''' Reversed-word alias in standard German, forwarding unchanged.
    ''' </summary>
    Friend Sub Lösche_Schrift(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Schrifft_löschn(Hauptbefehl, Befehlserweiterung)
    End Sub


    ''' <summary>
    ''' Bfählsgrips: Schrifft_ummbenennenn
    ''' </summary>
    Friend Sub Schrifft_ummbenennenn(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Dim Bfählsgrips As String = "Befehl.Schrifft_ummbenennenn"
        ' UB and BU accept either German dialect. RENAME and REN need both Röhmisch and Ännglisch
        ' support.
        If Hauptbefehl = "UMMBENENNE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "UMMBENENNENN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "UMBENENNE" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "UMBENENNEN" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "UB" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or Hauptbefehl = "BENENNE_UMM" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "BENENNE_UM" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "BU" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or Hauptbefehl = "RENAME" And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hauptbefehl = "REN" And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
            ' An empty extension or a German help switch prints a short usage text in the
            ' preferred dialect instead of calling cmd.
            If Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk = "/?" Or Befehlßawaiterrunnk.ToUpper = "/H" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unterstützte_Sprache("Deutsch") Then
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Benennt Dattai(n) unnt Ordna umm.", True)
                    AußgahbeZaile("", True)
                    AußgahbeZaile("UMMBENENNE " & Annführunngßzaichn & "[Laufweak:\][Wehk\]Allta Dattai- ohda Ordnanahme" & Annführunngßzaichn & " " & Annführunngßzaichn & "Noija Dattai- ohda Ordnanahme" & Annführunngßzaichn, True)
                ElseIf Bevorzugte_Sprache("Deutsch") Then
                    AusgabeZeile("Benennt Datei(en) und Ordner um.", True)
                    AusgabeZeile("", True)
                    AusgabeZeile("UMBENENNE " & Annführunngßzaichn & "[Laufwerk:\][Weg\]Alter Datei- oder Ordnername" & Annführunngßzaichn & " " & Annführunngßzaichn & "Neuer Datei- oder Ordnername" & Annführunngßzaichn, True)
                Else
                    ' No preferred dialect matches, so only the error and the trailing blank line
                    ' are printed.
                    Nich_unntaschdüttßte_Schbrahcke(Bfählsgrips)
                End If
                AußgahbeZaile("", True)
            ElseIf Befehlßawaiterrunnk.ToUpper = "/H" And Unntaschdüttßte_Schbrahcke("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Befehlßawaiterrunnk.ToUpper = "/HELLP" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Befehlßawaiterrunnk.ToUpper = "/HELP" And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
                Cmd_Appahbaitunnk("RENAME /?", True, ProcessPriorityClass.Normal)
            Else
                ' The extension goes to RENAME verbatim, so names containing spaces must already
                ' be quoted by the user. No existence check or confirmation happens here, unlike
                ' in deletion.
                Cmd_Appahbaitunnk("RENAME " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
            End If
        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
        End If
    End Sub

    ''' <summary>
    ''' Standard-German alias that forwards to Schrifft_ummbenennenn.
    ''' </summary>
    Friend Sub Schrift_umbenennen(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Schrifft_ummbenennenn(Hauptbefehl, Befehlserweiterung)
    End Sub

    ''' <summary>
    ''' Short dialect alias that forwards to the same handler.
    ''' </summary>
    Friend Sub Ummbenennenn(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Schrifft_ummbenennenn(Hauptbefehl, Befehlßawaiterrunnk)
    End Sub

    ''' <summary>
    ''' Short standard-German alias that forwards to the same handler.
    ''' </summary>
    Friend Sub Umbenennen(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Schrifft_ummbenennenn(Hauptbefehl, Befehlserweiterung)
    End Sub


    ''' <summary>
    ''' Bfählsgrips: Schdahte_7Zipp
    ''' </summary>
    Friend Sub Schdahte_7Zipp(ByRef Hauptbefehl As String)
        Dim Bfählsgrips As String = "Befehl.Schdahte_7Zipp"
        ' Unlike Schrifft_löschn, this reports the Sub's own name rather than the typed command,
        ' and it also continues afterwards.
        If Prühfunnk = True Then Unnfertigga_Befehl(Bfählsgrips, True)
        Dim Dattai As String = "7-ZipPortable.exe"
        ' The folder is built by direct concatenation onto Wehk_zu_Awaiterrunngn, and the
        ' executable name is appended later in the same way.
        Dim Wehk_zu_Dattai As String = Wehk_zu_Awaiterrunngn & "7-Zipp übatrahgbah\A18.05\"
        ' 7Z is the only form open to all three of Doitsch, Deutsch and Ännglisch. 7ZIP needs
        ' Deutsch or Ännglisch.
        If Hauptbefehl = "7Z" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Or Hauptbefehl = "7ZIPP" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "7ZIP" And (Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Or Hauptbefehl = "SIHBMZIPP" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SIHBM_ZIPP" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SIEBENZIP" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "SIEBEN_ZIP" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "SIPPA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "ZIPPA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "ZIPPER" And Unterstützte_Sprache("Deutsch") Then
            ' Checking that the file exists first means a missing bundle gives a message naming
            ' the executable instead of a failed launch.
            If Ißß_Zusattßannwenndunnk_foahanndn(Wehk_zu_Dattai, Dattai) Then
                ' The full path is passed together with the literal mode argument "gewöhnlich".
                Schdahte_Annwenndunnk(Wehk_zu_Dattai & Dattai, "gewöhnlich")
            Else
                Nich_gefunndenne_Zusattßannwenndunnk(Dattai)
            End If
        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
        End If
    End Sub

End Module

' Maps typed command names onto external programs and starts them. Each starter whose body is
' shown first tests the main command against its accepted spellings, each tied to language checks,
' and hands any other command to Nich_unntaschdüttßta_Befehl before leaving. The editor and
' file-manager starters then either print a one-line help text, trying the Doitsch wording, then
' the Deutsch one, then reporting an unsupported language, or pick a folder and file name and pass
' the argument array to Schdahte_Annwenndunnk_mitt_Befehlßawaiterrunnk. Schdahte_Rohsnwallte
' builds its own argument array and reenters Schdahte_Wallte with the command "WALLTE", and the
' remaining subs only forward their ByRef arguments to a named starter.
Partial Public Module Befehl

#Region "Rechnafawalltunnk"
    ''' <summary>
    ''' Startet die <see cref="Rechnafawalltunnk">Rechnerverwaltung</see> bzw. dazugehörige Programme.
    ''' </summary>
    ''' <param name="Hauptbefehl">
    ''' Der zu prüfende Befehl.
    ''' </param>
    Friend Sub Starte_Rechnerverwaltung(ByRef Hauptbefehl As String)
        ' Because the string is passed on ByRef, any reassignment made inside
        ' Schdahte_Rechnafawalltunnk also reaches the variable of whoever called this sub or
        ' either of the two forwarders below.
        Schdahte_Rechnafawalltunnk(Hauptbefehl)
    End Sub
    ''' <summary>
    ''' Startet die <see cref="Rechnafawalltunnk">Rechnerverwaltung</see> bzw. dazugehörige Programme.
    ''' </summary>
    ''' <param name="Hauptbefehl">
    ''' Der zu prüfende Befehl.
    ''' </param>
    ''' <remarks>
    '''     Diese Funktion ist mit <see cref="Starte_Rechnerverwaltung">ihrem Namensgeber</see> identisch.
    ''' </remarks>
    Friend Sub Schdahte_Walltunnk(ByRef Hauptbefehl As String)
        Schdahte_Rechnafawalltunnk(Hauptbefehl)
    End Sub
    ''' <summary>
    ''' Startet die <see cref="Rechnafawalltunnk">Rechnerverwaltung</see> bzw. dazugehörige Programme.
    ''' </summary>
    ''' <param name="Hauptbefehl">
    ''' Der zu prüfende Befehl.
    ''' </param>
    ''' <remarks>
    ''' Diese Funktion ist mit <see cref="Starte_Rechnerverwaltung">Starte_Rechnafawalltunnk</see> identisch.
    ''' </remarks>
    Friend Sub Starte_Waltung(ByRef Hauptbefehl As String)
        Schdahte_Rechnafawalltunnk(Hauptbefehl)
    End Sub
#End Region

#Region "Schlüßßlmacka"
    ''' <summary>
    ''' Startet den <see cref="Schlüßßlmacka">Schlüßßelmacher</see>, wenn vorhanden.
    ''' </summary>
    ''' <param name="Hauptbefehl">Der zu prüfende Befehl.</param>
    Friend Sub Schdahte_Schlüßßlmacka(ByRef Hauptbefehl As String)
        ' The qualified method name is the key given to the check-mode report and would also name
        ' this method in an unsupported-language report.
        Dim aktuelle_Methode As String = "Befehl.Schdahte_Schlüßßlmacka"
        ' In check mode (Prühfunnk set), the call is announced through Unnfertigga_Befehl before
        ' anything is validated, so it is reported even for commands rejected below.
        If Prühfunnk Then Unnfertigga_Befehl(aktuelle_Methode, True)
        Dim Dateiname As String = "ZZK-Gen.exe"
        ' VB binds And tighter than Or, so each command name forms its own group with its language
        ' checks, and neither operator short-circuits, so every language function here is called
        ' on each pass. For example, "KEYGEN" is accepted only if both
        ' Unntaschdüttßte_Schbrahcke("Ännglisch") and Unntaschdüttßte_Schbrahcke("Röhmisch")
        ' return True, and "SM" needs both the Doitsch and the Deutsch check.
        If Hauptbefehl = "SM" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "SCHLÜẞẞLMACKA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SCHLÜßßLMACKA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SCHLÜSSELMACHER" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "KEYGENERATOR" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Or Hauptbefehl = "KEYGEN" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Then 'Nichts zu tun.
        Else
            ' Rejected commands are reported and nothing is started.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If
        ' This uses the one-argument overload with only the file name, while the start below
        ' prefixes Wehk_zu_Awaiterrunngn itself.
        If Ißß_Zusattßannwenndunnk_foahanndn(Dateiname) Then
            ' The launch mode "gewöhnlich" is passed through unchanged; in check mode a successful
            ' start is reported afterwards.
            Schdahte_Annwenndunnk(Wehk_zu_Awaiterrunngn & Dateiname, "gewöhnlich")
            If Prühfunnk Then Annwenndunnk_geschdahtitt(Dateiname)
        Else
            ' If the key generator file is absent, only the missing-program report is given.
            Nich_gefunndenne_Zusattßannwenndunnk(Dateiname)
        End If
    End Sub
#End Region

#Region "Schraiba"
    ''' <summary>
    ''' Startet den <see cref="Schraiba">Schreiber</see> bzw. dazugehörige Programme.
    ''' </summary>
    ''' <param name="Befehlßaufzählunnk">Die an die zu startende Anwendung weiterzugebende Befehlsaufzählung.</param>
    ''' <param name="Hauptbefehl">Der zu prüfende Befehl.</param>
    ''' <param name="Befehlßawaiterrunnk">Die zu startende Anwendung.</param>
    Friend Sub Schdahte_Schraiba(ByRef Befehlßaufzählunnk() As String, ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Dim aktuelle_Methode As String = "Befehl.Schdahte_Schraiba"
        If Prühfunnk Then Unnfertigga_Befehl(aktuelle_Methode, True)
        ' Of these three names, Notepad is the default. Every accepted command that the selection
        ' below does not match, such as "SCHRAIBA" or "SCHREIBEN", therefore starts NotePad.exe
        ' from the first folder without any existence check.
        Const dahtai_EDDITT As String = "Edit.com"
        Const dahtai_NOHTPÄTT As String = "NotePad.exe"
        Const dahtai_WÖRTPÄTT As String = "WordPad.exe"
        Dim dahtai As String = dahtai_NOHTPÄTT
        ' This is the first folder tried for Notepad and WordPad. Both fallback chains below test
        ' it before anything else.
        Dim wehk As String = Wehk_zu_Awaiterrunngn & "ReactOS\A0.4.8\"
        ' The grouping rule is the same as in the key generator check. For example, "WP" passes on
        ' the English check alone, while "EDDITT" needs the Doitsch, English and Röhmisch checks
        ' all to be True.
        If Hauptbefehl = "SCHRAIBA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SCHREIBER" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "SCHRAIBM" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SCHREIBEN" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "EDDITT" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Or Hauptbefehl = "EDIT" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Or Hauptbefehl = "EDITOR" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Or Hauptbefehl = "NOHTPÄTT" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Or Hauptbefehl = "NOTEPAD" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Or Hauptbefehl = "NP" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Or Hauptbefehl = "WÖRTPÄTT" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hauptbefehl = "WORDPAD" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hauptbefehl = "WP" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hauptbefehl = "WRITE" And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
            'Nichts zu tun.
        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If
        ' The help test looks only at Befehlßawaiterrunnk, not at the argument array. Each help
        ' spelling is tied to a language check, except "/?", which is accepted in any language.
        If Befehlßawaiterrunnk.Enthält("/?") Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/HILLFE") And Unntaschdüttßte_Schbrahcke("Doitsch") Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/HILFE") And Unterstützte_Sprache("Deutsch") Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/HELP") And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/H") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Then
            ' The Doitsch text wins whenever it is preferred. The Deutsch text is only the
            ' fallback, and if neither language is preferred, an unsupported-language report is
            ' given instead of help.
            If Befoazukte_Schbrahcke("Doitsch") Then
                Hellfa.AußgahbeZaile("Schdahtett dehn ""Schraiba"" ohda aine (fojagegehbenne) Schraipannwenndunnk (allso Nohtpätt, ohda asattßwaise Wörtpätt ohda Edditt[.komm]), wenn foahanndn.", True)
            Else
                If Bevorzugte_Sprache("Deutsch") Then
                    Hellfa.AusgabeZeile("Startet den ""Schreiber"" oder eine (vorgegebenene) Schreibanwendung (also Notepad, oder ersatzweise Wordpad oder Edit[.com]), wenn vorhanden.", True)
                Else
                    Nich_unntaschdüttßte_Schbrahcke(aktuelle_Methode)
                End If
            End If
            ' An empty line is always written after the help branch, even when only the
            ' unsupported-language report was printed.
            Hellfa.AußgahbeZaile("", True)
        Else
            ' Edit.com is taken from its fixed folder with no existence check, so a missing file
            ' is left to the start routine.
            If Hauptbefehl = "EDDITT" Or Hauptbefehl = "EDIT" Or Hauptbefehl = "EDITOR" Then
                wehk = Wehk_zu_Awaiterrunngn & "Windows\Win9x\Command\"
                dahtai = dahtai_EDDITT
            ElseIf Hauptbefehl = "NOHTPÄTT" Or Hauptbefehl = "NOTEPAD" Or Hauptbefehl = "NP" Then
                ' Fallback chain for Notepad: the first folder, then a second folder under
                ' Wehk_zu_Awaiterrunngn, and finally the System32 folder under the expanded
                ' SystemRoot variable. The last choice is taken without checking that the file
                ' exists there.
                If Not Ißß_Zusattßannwenndunnk_foahanndn(wehk, dahtai) Then
                    wehk = Wehk_zu_Awaiterrunngn & "Windows\WinNT\"
                    If Not Ißß_Zusattßannwenndunnk_foahanndn(wehk, dahtai) Then wehk = Wehk_ühbasettßn("SystemRoot") & "\System32\"
                End If
            ElseIf Hauptbefehl = "WÖRTPÄTT" Or Hauptbefehl = "WORDPAD" Or Hauptbefehl = "WP" Or Hauptbefehl = "WRITE" Then
                ' WordPad follows the same three-step chain as Notepad. Its last fallback is a
                ' folder under the expanded ProgramFiles variable, again used unchecked.
                dahtai = dahtai_WÖRTPÄTT
                If Not Ißß_Zusattßannwenndunnk_foahanndn(wehk, dahtai) Then
                    wehk = Wehk_zu_Awaiterrunngn & "Windows\WinNT\WordPad\"
                    If Not Ißß_Zusattßannwenndunnk_foahanndn(wehk, dahtai) Then wehk = Wehk_ühbasettßn("ProgramFiles") & "\Windows NT\Zubehör\"
                End If
            End If
            ' Whatever folder and file were chosen, the whole argument array is passed on.
            ' Befehlßawaiterrunnk itself is only used for the help test.
            Schdahte_Annwenndunnk_mitt_Befehlßawaiterrunnk(wehk, dahtai, Befehlßaufzählunnk)
        End If
    End Sub
#End Region

#Region "Rohsnwallte (Explorer)"
    ''' <summary>
    ''' Startet die <see cref="Dahtainn">Datenverwaltung</see> bzw. dazugehörige Programme.
    ''' </summary>
    ''' <param name="Hauptbefehl">Der zu prüfende Befehl.</param>
    ''' <param name="Befehlßawaiterrunnk">Die zu startende Anwendung.</param>
    Friend Sub Schdahte_Rohsnwallte(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        ' This uses the same And-before-Or grouping. For example, "ROS-EXPLORER" needs both the
        ' Deutsch and the English check, and "RE" needs only the English one.
        If Hauptbefehl = "ROHSNWALLTE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "ROSW" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "ROSENWALTE" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "REACTOS-EXPLORER" And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hauptbefehl = "ROS-EXPLORER" And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hauptbefehl = "ROSEXPLORER" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hauptbefehl = "ROSEXP" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hauptbefehl = "RE" And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
            'Nichts zu tun.
        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If
        ' Element 0 plays the role of the command name and element 1 carries the option, so the
        ' array looks like an argument list of the form Schdahte_Wallte expects.
        Dim Zusatzbefehl() As String = {"WALLTE", ""}
        ' With no option given, "/REACTOS" is used. Schdahte_Wallte maps it to the same fixed
        ' subfolder of Wehk_zu_Awaiterrunngn that the editor starter tries first.
        If Befehlßawaiterrunnk = "" Then
            Zusatzbefehl(1) = "/REACTOS"
        Else
            Zusatzbefehl(1) = Befehlßawaiterrunnk
        End If
        ' The fixed command "WALLTE" passes the Schdahte_Wallte name check only if
        ' Unntaschdüttßte_Schbrahcke("Doitsch") is True. Otherwise this accepted command is
        ' rejected there as unsupported.
        Schdahte_Wallte(Zusatzbefehl, "WALLTE", Zusatzbefehl(1))
    End Sub
#End Region

#Region "Wallte (Explorer)"
    ''' <summary>
    ''' Startet die <see cref="Dahtainn">Datenverwaltung</see> bzw. dazugehörige Programme.
    ''' </summary>
    ''' <param name="Befehlßaufzählunnk">Die an die zu startende Anwendung weiterzugebende Befehlsaufzählung.</param>
    ''' <param name="Hauptbefehl">Der zu prüfende Befehl.</param>
    ''' <param name="Befehlßawaiterrunnk">Die zu startende Anwendung.</param>
    Friend Sub Schdahte_Wallte(ByRef Befehlßaufzählunnk() As String, ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Dim aktuelle_Methode As String = "Befehl.Schdahte_Wallte"
        If Prühfunnk Then Unnfertigga_Befehl(aktuelle_Methode, True)
        ' The same grouping applies here. For example, "WE" needs the Doitsch or Deutsch check,
        ' plus both the English and the Röhmisch checks, and "DW" needs only the Doitsch or the
        ' Deutsch check.
        If Hauptbefehl = "WALLTE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "WALLTA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "DAHTNWALLTA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "DATAIWALLTA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "DW" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or Hauptbefehl = "WALTER" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "VERWALTER" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "DATEIVERWALTER" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "DATENVERWALTER" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "EKKßPLORRA" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Or Hauptbefehl = "EKKSZPLORRA" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Or Hauptbefehl = "EXPLORER" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Or Hauptbefehl = "WINDOWS-EXPLORER" And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Or Hauptbefehl = "WINDOWS_EXPLORER" And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Or Hauptbefehl = "WE" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") Then
            'Nichts zu tun.
        Else
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If
        ' The help test runs before any option below is looked at, with the same rules as in the
        ' editor starter.
        If Befehlßawaiterrunnk.Enthält("/?") Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/HILLFE") And Unntaschdüttßte_Schbrahcke("Doitsch") Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/HILFE") And Unterstützte_Sprache("Deutsch") Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/HELP") And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/H") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Then
            If Befoazukte_Schbrahcke("Doitsch") Then
                Hellfa.AußgahbeZaile("Schdahtett ""Wallte"" ohda bißß auf Waiterreßß dehn ""Ekkßplorra"" (allso aine geaignette [Winndohß-]Ekkßplorra-Außgahbe fonn Mikroßofft), wenn foahanndn.", True)
            Else
                If Bevorzugte_Sprache("Deutsch") Then
                    Hellfa.AusgabeZeile("Startet ""Wallte"" oder den ""Explorer"" (also bis auf Weiteres eine geeignete [Windows-]Explorer-Ausgabe von Microsoft), wenn vorhanden.", True)
                Else
                    Nich_unntaschdüttßte_Schbrahcke(aktuelle_Methode)
                End If
            End If
            Hellfa.AußgahbeZaile("", True)
        Else
            ' The file name stays Explorer.exe for every option. Only the folder changes.
            Dim dahtai_wallta As String = "Explorer.exe"
            Dim wehk As String = Wehk_zu_Awaiterrunngn
            ' This is the last fallback folder, the expanded SystemRoot, used when the chosen
            ' folder does not hold the file.
            Dim wehk_dohs As String = Wehk_ühbasettßn("SystemRoot") & "\"
            ' No option, or any of the spellings of "/W", selects a Windows subfolder picked by
            ' the value from Winndohß_Außgahbe().
            If Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk.ToUpper = "/W" Or Befehlßawaiterrunnk.ToUpper = "/WIN" Or Befehlßawaiterrunnk.ToUpper = "/WINDOWS" Then
                wehk &= "Windows\WinNT\"
                ' Only three values are mapped. For example, "6.1" gives the folder
                ' Windows\WinNT\A6.1.x (64 Bit)\ and "6.2" gives A10.0.x (64 Bit).
                Select Case Winndohß_Außgahbe()
                    Case "5.1"
                        wehk &= "A5.1.x (32 Bit)\"
                    Case "6.1"
                        wehk &= "A6.1.x (64 Bit)\"
                    Case "6.2"
                        wehk &= "A10.0.x (64 Bit)\"
                    ' For any other value, only check mode prints a notice, and the sub then
                    ' returns without starting anything, not even the SystemRoot fallback.
                    Case Else
                        If Prühfunnk Then
                            If Befoazukte_Schbrahcke("Doitsch") Then
                                Hellfa.AußgahbeZaile("Eßß wurde aine bißßheja unnbehanndlte Winndohß-Außgahbe (A" & Winndohß_Außgahbe() & ".x) gefunndn.", True)
                            Else
                                If Bevorzugte_Sprache("Deutsch") Then
                                    Hellfa.AusgabeZeile("Es wurde eine bisher unbehandelte Windows-Ausgabe (A" & Winndohß_Außgahbe() & ".x) gefunden.", True)
                                Else
                                    Nich_unntaschdüttßte_Schbrahcke(aktuelle_Methode)
                                End If
                            End If
                        End If
                        Exit Sub
                End Select
            ElseIf Befehlßawaiterrunnk.ToUpper = "/R" Or Befehlßawaiterrunnk.ToUpper = "/ROS" Or Befehlßawaiterrunnk.ToUpper = "/REACTOS" Then
                ' "/R", "/ROS" and "/REACTOS" all select the same fixed subfolder that
                ' Schdahte_Rohsnwallte relies on.
                wehk &= "ReactOS\A0.4.8\"
            ElseIf Befehlßawaiterrunnk.ToUpper = "/7Z" Or Befehlßawaiterrunnk.ToUpper = "/7ZIP" Then
                ' The 7-Zip options leave this program entirely and hand over to Schdahte_7Zipp
                ' with the command "ZIPPA". The argument array is not passed on.
                Schdahte_7Zipp("ZIPPA")
                Exit Sub
            Else
                ' Any other option clears the folder, so the existence check below runs with an
                ' empty path.
                wehk = ""
            End If
            ' If Explorer.exe is found in the chosen folder, it is started from there. Otherwise
            ' it is started from the SystemRoot folder, and check mode reports the folder that was
            ' rejected.
            If Ißß_Zusattßannwenndunnk_foahanndn(wehk, dahtai_wallta) Then
                ' Because the array parameter is ByRef, the copy with "/W" removed replaces the
                ' caller's array as well. The removal only happens on the found branch, so the
                ' fallback start still receives "/W".
                If Befehlßawaiterrunnk.ToUpper.Ennthällt("/W") Then Befehlßaufzählunnk = Lösche_Zaichnkette_inn_Aufzählunnk(Befehlßaufzählunnk, "/W", "Alle")
                Schdahte_Annwenndunnk_mitt_Befehlßawaiterrunnk(wehk, dahtai_wallta, Befehlßaufzählunnk)
            Else
                ' This reports the folder that was tried, before the fallback start.
                If Prühfunnk Then Ummgelaitetta_Befehl(wehk)
                Schdahte_Annwenndunnk_mitt_Befehlßawaiterrunnk(wehk_dohs, dahtai_wallta, Befehlßaufzählunnk)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Startet die <see cref="Dahtainn">Datenverwaltung</see> bzw. dazugehörige Programme.
    ''' </summary>
    ''' <param name="Befehlßaufzählunnk">Die an die zu startende Anwendung weiterzugebende Befehlsaufzählung.</param>
    ''' <param name="Hauptbefehl">Der zu prüfende Befehl.</param>
    ''' <param name="Befehlßawaiterrunnk">Die zu startende Anwendung.</param>
    ''' <remarks>
    '''     Diese Funktion ist mit <see cref="Schdahte_Wallte">ihrem Namensgeber</see> identisch.
    ''' </remarks>
    Friend Sub Wallte_schdahtn(ByRef Befehlßaufzählunnk() As String, ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        ' Same as Schdahte_Wallte, including the ByRef effect: the caller's array can come back
        ' with "/W" removed.
        Schdahte_Wallte(Befehlßaufzählunnk, Hauptbefehl, Befehlßawaiterrunnk)
    End Sub
    ''' <summary>
    ''' Startet die <see cref="Dahtainn">Datenverwaltung</see> bzw. dazugehörige Programme.
    '''     Bessere Rechtschreibung als <see cref="Schdahte_Wallte">der Namensgeber</see>.
    ''' </summary>
    ''' <param name="Befehlsaufzählung">Die an die zu startende Anwendung weiterzugebende Befehlsaufzählung.</param>
    ''' <param name="Hauptbefehl">Der zu prüfende Befehl.</param>
    ''' <param name="Befehlserweiterung">Die zu startende Anwendung.</param>
    ''' <remarks>
    '''     Diese Funktion ist mit <see cref="Schdahte_Wallte">ihrem Namensgeber</see> identisch.
    ''' </remarks>
    Friend Sub Wallte_starten(ByRef Befehlsaufzählung() As String, ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        ' This only renames the parameters. All three arguments go unchanged to Schdahte_Wallte,
        ' so command checks, help text and folder choice are identical.
        Schdahte_Wallte(Befehlsaufzählung, Hauptbefehl, Befehlserweiterung)
    End Sub
    ''' <summary>
    ''' Startet die <see cref="Dahtainn">Datenverwaltung</see> bzw. dazugehörige Programme.
    ''' </summary>
    ''' <param name="Befehlßaufzählunnk">Die an die zu startende Anwendung weiterzugebende Befehlsaufzählung.</param>
    ''' <param name="Hauptbefehl">Der zu prüfende Befehl.</param>
    ''' <param name="Befehlßerwaiterrunnk">Die zu startende Anwendung.</param>
    ''' <remarks>
    '''     Diese Funktion ist mit <see cref="Schdahte_Wallte">ihrem Namensgeber</see> identisch.
    ''' </remarks>
    Friend Sub Ekkßplorra_schahtn(ByRef Befehlßaufzählunnk() As String, ByRef Hauptbefehl As String, Optional ByRef Befehlßerwaiterrunnk As String = "")
        ' This forwarder's own name is not checked. What counts is the Hauptbefehl it passes on,
        ' which must still be one of the spellings Schdahte_Wallte accepts.
        Schdahte_Wallte(Befehlßaufzählunnk, Hauptbefehl, Befehlßerwaiterrunnk)
    End Sub
#End Region

End Module

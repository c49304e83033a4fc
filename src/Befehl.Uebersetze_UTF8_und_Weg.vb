Partial Public Module Befehl

#Region "Pupplitzittädd"

#Region "Ühbasettßewas (Kohnwaatiornn)"
#Region "Interna ... Hälfs-Anwahweisunnen"

    ''' <summary>
    ''' Ühbasettßt of 16a-UTF8 kohdierta Texdde.
    ''' </summary>
    ''' <param name="Hauptbefehl">Soll dehn Hauptbefehl anthaltn.</param>
    ''' <param name="Befehlßawaiterrunnk">Soll dehn Awaiterrunnks-Befehl anthaltn.</param>
    ''' <returns>
    ''' <list type="bullet">
    ''' <item>Liefert "" zurück.</item>
    ''' </list>
    ''' </returns>
    Friend Function Ühbasettße_auß_16a_UTF8(ByRef Hauptbefehl As String,
                                  Optional ByRef Befehlßawaiterrunnk As String = "",
                                  Optional ByRef innere_Außführunnk As Boolean = False) As String

        ' Prints the converted extension; the returned value is always "". With
        ' innere_Außführunnk True, the trailing blank line is left out so that a calling
        ' command can continue its own output.
        ' Liefert nix zurück.
        Dim Rückahbaiwerd As String = ""

        ' Füffahrt dehn Befehl aus und gäbt dehn Rückahbaiwärt ahnß Nuhtzehakreihs waidah.
        AußgahbeZaile(Ühbasettßa.Auß_16a_UTF8(Befehlßawaiterrunnk), True)

        ' Teist, of hiennra ane Außgahbe ahnkommt. Lohkaut, waihl dar näxde
        ' Anwahweisungsaufrüff dörtrotz hiar ainß annzait.
        If (Not innere_Außführunnk) Then
            ' Billt ainä läähra Zaile.
            AußgahbeZaile("", True)
        End If


        ' Liefert dehn Rückahbaiwerdn zuhrück.
        Ühbasettße_auß_16a_UTF8 = Rückahbaiwerd

    End Function
#End Region ' Interna ... Hälfs-Anwahweisunnen

#Region "Ühbasettßa wat te Ühbasetten es (Ähnnfahßtzeller)"
    ''' <summary>
    ''' Dem Userr auf 16a-UTF8 await.
    ''' </summary>
    ''' <param name="Hauptbefehl">Soll dehn Hauptbefehl nähmma (Hähh: "16_UTF8").</param>
    ''' <param name="Befehlserweiterung">Soll dehn Unnderbefehl, bzw. die -awaiterrunnk, nähmma.</param>
    ''' <returns>
    ''' <list type="bullet">
    ''' <item>Liefert "" zurück.</item>
    ''' </list>
    ''' </returns>
    Friend Function Übersetze_aus_16er_UTF8(ByRef Hauptbefehl As String,
                                  Optional ByRef Befehlserweiterung As String = "") As String
        ' Passes False, so this entry point always ends with a blank line.
        Return Ühbasettße_auß_16a_UTF8(Hauptbefehl, Befehlserweiterung, False)
    End Function
#End Region ' Ühbasettßa wat te Ühbasetten es (Ähnnfahßtzeller)
#End Region ' Ühbasettßewas (Kohnwaatiornn)

#Region "Wehkannzaignna, Wehkouttpahtt, Waigannzaign"
#Region "Waigannzaign"
    ''' <summary>
    ''' Raißt dehn booßen Wehk uhnß Hell oda soh, guckt nack.
    ''' </summary>
    ''' <param name="Hauptbefehl">Soll dehn Hauptbefehl nähmma (Hähh: "WO").</param>
    ''' <param name="Befehlßawaiterrunnk">Soll dehn Unnderbefehl, bzw. die -awaiterrunnk, nähmma.</param>
    ''' <param name="Billdschirmaußgabe">
    ''' <list type="bullet">
    ''' <item>Soll den Wehk of rauß- oda nuhr zuhrückgahbm.</item>
    ''' <item>Of Standard(außgahbe) ißß.</item>
    ''' </list>
    ''' </param>
    ''' <returns>Schreibt ne Zaile Dex unnd liefert dehn Weghweitta zuhrich.</returns>
    Friend Function Wehk_annzaign(ByRef Hauptbefehl As String,
                                  Optional ByRef Befehlßawaiterrunnk As String = "",
                                  Optional ByRef Billdschirmaußgabe As Boolean = True) As String

        ' (übba dehn Pufferr, nich ahn den Billdschirm nuhme)
        Wehk_annzaign = ""

        ' And binds tighter than Or, so each name pairs with its own language condition. "W"
        ' needs both language variants at once, and "PWD" needs both "Röhmisch" and
        ' "Ännglisch". And and Or do not short-circuit, so every language check runs on each
        ' call.
        If Hauptbefehl = "WEHK_ANNZAIGN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hauptbefehl = "WEG_ANZEIGEN" And Unterstützte_Sprache("Deutsch") Or
           Hauptbefehl = "WA" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or
           Hauptbefehl = "WEHK" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hauptbefehl = "WEG" And Unterstützte_Sprache("Deutsch") Or
           Hauptbefehl = "W" And (Unntaschdüttßte_Schbrahcke("Doitsch") And
                                  Unterstützte_Sprache("Deutsch")) Or
           Hauptbefehl = "WEHK_ZAIGN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hauptbefehl = "WEG_ZEIGEN" And Unterstützte_Sprache("Deutsch") Or
           Hauptbefehl = "WZ" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or
                                   Unterstützte_Sprache("Deutsch")) Or
           Hauptbefehl = "ZAIGE_WEHK" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hauptbefehl = "ZEIGE_WEG" And Unterstützte_Sprache("Deutsch") Or
           Hauptbefehl = "ZW" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or
                                   Unterstützte_Sprache("Deutsch")) Or
           Hauptbefehl = "PWD" And (Unntaschdüttßte_Schbrahcke("Röhmisch") And
                                   Unntaschdüttßte_Schbrahcke("Ännglisch")) Then

            ' Help needs the extension, after ToUpper, to equal " /HILLFE" exactly, leading
            ' space included. Anything else falls through to showing the path, unlike the
            ' substring tests in Wehk_änndann.
            If Befehlßawaiterrunnk.ToUpper = " /HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") Then

                AußgabeZaile("WZ" & vbTab & "Soll dehn Wehk annzaign (sihe auck Unix-/Linux-Befehl ‚PWD‘).", True)
                AußgabeZaile("", True)

            ElseIf Befehlßawaiterrunnk.ToUpper = " /HILFE" And Unterstützte_Sprache("Deutsch") Then

                AußgabeZaile("WZ" & vbTab & "Soll den Weg anzeigen (siehe auch Unix-/Linux-Befehl ‚PWD‘).", True)
                AußgabeZaile("", True)

            Else

                ' With Billdschirmaußgabe True, the path is printed and "" is returned. With
                ' False, nothing is printed and the path is returned.
                If Billdschirmaußgabe Then

                    ' The root is used as it stands. Only other paths go through Kürzn with
                    ' "\" at "Ende", so whatever Kürzn trims at the end never touches a root.
                    If Ißß_Hauptordna(Wehk_zuje_Ahbait) Then
                        AußgabeZaile(Wehk_zuje_Ahbait, True)
                    Else
                        AußgabeZaile(Kürzn(Wehk_zuje_Ahbait, "\", "Ende"), True)
                    End If
                    AußgabeZaile("", True)

                Else

                    If Ißß_Hauptordna(Wehk_zuje_Ahbait) Then
                        Wehk_annzaign = Wehk_zuje_Ahbait
                    Else
                        Wehk_annzaign = Kürzn(Wehk_zuje_Ahbait, "\", "Ende")
                    End If

                End If

            End If

        Else

            ' Unknown command names go to Nich_unntaschdüttßta_Befehl, and the function
            ' returns "".
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)

        End If

    End Function

    ''' <summary>
    ''' Raißt dehn booßen Wehk uhnß Hell oda soh, guckt nack.
    ''' </summary>
    ''' <param name="Hauptbefehl">Soll dehn Hauptbefehl nähmma (Hähh: "WO").</param>
    ''' <param name="Befehlßerweiterung">Soll dehn Unnderbefehl, bzw. die -awaiterrunnk, nähmma.</param>
    ''' <returns>Gibt dehn Weghweitta zuhrich.</returns>
    Friend Function Weg_anzeigen(ByRef Hauptbefehl As String,
                                 Optional ByRef Befehlßerweiterung As String = "",
                                 Optional ByRef Bildschirmausgabe As Boolean = True) As String
        ' Pass-through alias with the same optional defaults, so output goes to the screen
        ' unless False is given.
        Weg_anzeigen = Wehk_annzaign(Hauptbefehl, Befehlßerweiterung, Bildschirmausgabe)
    End Function
#End Region ' Waigannzaign

#Region "Wehkändanns"
    ''' <summary>
    ''' Ännddat dehn booßen Wehk uhnß tatsählihe Hauptorrdna.
    ''' </summary>
    ''' <param name="Hauptbefehl">Soll dehn Hauptbefehl nähmma (Hähh: "WÄ").</param>
    ''' <param name="Befehlßawaiterrunnk">Soll dehn Unnderbefehl, bzw. die -awaiterrunnk, nähmma.</param>
    Friend Sub Wehk_änndann(ByRef Hauptbefehl As String,
                            Optional ByRef Befehlßawaiterrunnk As String = "")

        ' Passed to Nich_unntaschdüttßte_Schbrahcke, so an unsupported-language report names
        ' this method.
        Dim Machwaiß As String = "Befehl.Wehk_änndann"
        Dim Wehk_ As String

        ' Debug mode echoes the command first. The extension is joined with a space only when
        ' it is not empty, so no trailing space is passed.
        If Prühfunnk Then
            AußgahbeZaile("-- Befehl.Wehk_änndann Beginn --", True)
            AußgahbeZaile("", True)
            If Befehlßawaiterrunnk = "" Then
                Unnfertigga_Befehl(Hauptbefehl, True)
            Else
                Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk, True)
            End If
        End If

        ' The sharp s is listed in three spellings (ẞ, ß, SZ), so the exchange command matches
        ' whichever form was typed.
        If Hauptbefehl = "WEHK_ÄNNDANN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hauptbefehl = "WEG_ÄNDERN" And Unterstützte_Sprache("Deutsch") Or
           Hauptbefehl = "WÄ" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or
                                   Unterstützte_Sprache("Deutsch")) Or
           Hauptbefehl = "WEHK_WEGGẞLN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hauptbefehl = "WEHK_WEGGßLN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hauptbefehl = "WEHK_WEGGSZLN" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hauptbefehl = "WEG_WECHSELN" And Unterstützte_Sprache("Deutsch") Or
           Hauptbefehl = "WW" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or
                                   Unterstützte_Sprache("Deutsch")) Then

            ' In VB, And binds tighter than Or, so each help flag pairs only with its own
            ' language test. The tests are substring checks, so any argument containing "/H"
            ' matches here when one of the three languages is supported, except "/HELP" and
            ' "/HELLP", which go on to their own test further down. An empty argument also lands
            ' here, so the command without an argument shows help and never changes the folder.
            If (Befehlßawaiterrunnk = "") Or
               Ennthällt(Befehlßawaiterrunnk, "/?") Or
               Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HILLFE") And Unntaschdüttßte_Schbrahcke("Doitsch") Or
               Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HILFE") And Unterstützte_Sprache("Deutsch") Or
               Ennthällt(Befehlßawaiterrunnk.ToUpper, "/H") And Not (Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HELP") Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HELLP")) And (Unntaschdüttßte_Schbrahcke("Doitsch") Or
                                                                Unterstützte_Sprache("Deutsch") Or
                                                                Unntaschdüttßte_Schbrahcke("Ännglisch")) Then

                ' Befoazukte_Schbrahcke is tested first, so it wins when both variants are
                ' preferred. The third branch mentions CD only when an English variant is
                ' supported.
                If Befoazukte_Schbrahcke("Doitsch") Then

                    AußgahbeZaile("WÄ" & vbTab & "Soll dehn Wehk änndan (sihe auck WO-Befehl).", True)
                    AußgahbeZaile("WW" & vbTab & "Soll dehn Wehk wekkßln.", True)

                ElseIf Bevorzugte_Sprache("Deutsch") And Not Unntaschdüttßte_Schbrahcke("Ännglisch") Then

                    AusgabeZeile("WÄ" & vbTab & "Soll den Weg ändern (siehe auch WO-Befehl).", True)
                    AusgabeZeile("WW" & vbTab & "Soll den Weg wechseln.", True)

                ElseIf Bevorzugte_Sprache("Deutsch") And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or
                                                          Unntaschdüttßte_Schbrahcke("Englisch")) Then

                    AusgabeZeile("WÄ" & vbTab & "Soll den Weg ändern (siehe auch DOS-/Unix-Befehl ‚CD‘).", True)
                    AusgabeZeile("WW" & vbTab & "Soll den Weg wechseln.", True)

                Else
                    ' Schbrahcke fehlt.
                    Nich_unntaschdüttßte_Schbrahcke(Machwaiß)
                End If
                ' Printed after every help variant, including the unsupported-language case.
                AußgahbeZaile("", True)

            ElseIf Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HELLP") And Unntaschdüttßte_Schbrahcke("Doitsch") And
                   Unntaschdüttßte_Schbrahcke("Ännglisch") Or
                   Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HELP") And Unntaschdüttßte_Schbrahcke("Ännglisch") Then

                ' Hellp-Essah
                AußgahbeZaile(Cmd_Appahbaitunnk_mitt_Rükkgahbeweat("CHDIR /?", False, ProcessPriorityClass.Normal), True) ' (Bei Esstern Khaner Space, guggt euch bloß mall Hellp CHDIR oda Hellp CD of base es eizal.)
                AußgahbeZaile("", True)

            Else

                If Prühfunnk Then
                    AußgahbeZaile("Wehk for Ännderunnk  = " & Wehk_zuje_Ahbait, True)
                End If

                ' "." leaves the folder as it is. The reason is shown only in debug mode, but
                ' the blank line is always printed.
                If Befehlßawaiterrunnk = "." Then

                    If Prühfunnk Then
                        If Befoazukte_Schbrahcke("Doitsch") Then
                            AußgahbeZaile("Kaine Ännderrunnk, dah kain noija Wehk ühbagehbm wurde.", True)
                        ElseIf Bevorzugte_Sprache("Deutsch") Then
                            AusgabeZeile("Keine Änderung, da kein neuer Weg übergeben wurde.", True)
                        Else
                            Nich_unntaschdüttßte_Schbrahcke(Machwaiß)
                        End If
                    End If
                    AußgahbeZaile("", True)

                ElseIf Befehlßawaiterrunnk = ".." Then

                    ' Appends ".." straight onto the stored path, so this relies on
                    ' Wehk_zuje_Ahbait ending in "\": "C:\Daten\" gives "C:\Daten\..", while
                    ' "C:\Daten" would give "C:\Daten..", a different name. The result goes
                    ' through Gannza_Wehk and is stored with its trailing "\" again.
                    Wehk_ = Wehk_zuje_Ahbait & Befehlßawaiterrunnk

                    If Ißß_Ordna(Wehk_) Then

                        Wehk_zuje_Ahbait = Gannza_Wehk(Wehk_) & "\"
                        If Prühfunnk Then
                            If Befoazukte_Schbrahcke("Doitsch") Then
                                AußgahbeZaile("Wehk nack Ännderrunnk = " & Wehk_zuje_Ahbait, True)
                            ElseIf Bevorzugte_Sprache("Deutsch") Then
                                AusgabeZeile("Weg nach Änderung = " & Wehk_zuje_Ahbait, True)
                            Else
                                Nich_unntaschdüttßte_Schbrahcke(Machwaiß)
                            End If
                        End If
                        AußgahbeZaile("", True)

                    Else

                        ' A missing parent is reported only in debug mode. Otherwise the
                        ' command ends silently, with the folder unchanged and no blank line.
                        If Prühfunnk Then Wehk_nich_jefunndn()

                    End If

                ElseIf Befehlßawaiterrunnk = "\" Or Befehlßawaiterrunnk = "/" Then

                    ' A lone "\" or "/" replaces the path with Wehkannfannk of the current
                    ' path. No existence check is made.
                    Wehk_zuje_Ahbait = Wehkannfannk(Wehk_zuje_Ahbait)
                    If Prühfunnk Then
                        If Befoazukte_Schbrahcke("Doitsch") Then
                            AußgahbeZaile("Wehk nack Ännderrunnk: """ & Wehk_zuje_Ahbait & """", True)
                        ElseIf Bevorzugte_Sprache("Deutsch") Then
                            AusgabeZeile("Weg nach Änderung: """ & Wehk_zuje_Ahbait & """", True)
                        Else
                            Nich_unntaschdüttßte_Schbrahcke(Machwaiß)
                        End If
                    End If
                    AußgahbeZaile("", True)

                Else
                    ' Network paths are recognised but never change the folder. The message
                    ' shows in every mode; the details show only in debug mode.
                    If Ißß_Nettßordna(Befehlßawaiterrunnk) Then

                        If Befoazukte_Schbrahcke("Doitsch") Then
                            AußgahbeZaile("Nettßwerkfaht akannt. ([forerßt] kaine Ännderrunnk)", True)
                        ElseIf Bevorzugte_Sprache("Deutsch") Then
                            AusgabeZeile("Netzwerkpfad erkannt. ([vorerst] keine Änderung)", True)
                        Else
                            Nich_unntaschdüttßte_Schbrahcke(Machwaiß)
                        End If
                        AußgahbeZaile("", True)

                        If Prühfunnk Then
                            If Befoazukte_Schbrahcke("Doitsch") Then
                                AußgahbeZaile("(nock) unnbehanndlte Außnahme", True)
                                AußgahbeZaile("Befehlßawaiterrunnk  : """ & Befehlßawaiterrunnk & """", True)
                                AußgahbeZaile("Wehk nack Ännderrunnk: """ & Wehk_zuje_Ahbait & """", True)
                            ElseIf Bevorzugte_Sprache("Deutsch") Then
                                AusgabeZeile("(noch) unbehandelte Ausnahme", True)
                                AusgabeZeile("Befehlserweiterung: """ & Befehlßawaiterrunnk & """", True)
                                AusgabeZeile("Weg nach Änderung : """ & Wehk_zuje_Ahbait & """", True)
                            Else
                                Nich_unntaschdüttßte_Schbrahcke(Machwaiß)
                            End If
                            AußgahbeZaile("", True)
                        End If

                    ElseIf Ennteßß_Zaichn(Befehlßawaiterrunnk, 1) = "\" Or Ennteßß_Zaichn(Befehlßawaiterrunnk, 1) = "/" Then

                        If Prühfunnk Then
                            If Befoazukte_Schbrahcke("Doitsch") Then
                                AußgahbeZaile("Apphänngign (ohda relatiwn) Wurzlfaht akannt.", True)
                            ElseIf Bevorzugte_Sprache("Deutsch") Then
                                AusgabeZeile("Abhängigen (oder relativen) Wurzelpfad erkannt.", True)
                            Else
                                Nich_unntaschdüttßte_Schbrahcke(Machwaiß)
                            End If
                            AußgahbeZaile("", True)
                        End If
                        ' Strips the leading separator with Kürzn, using whichever of "/" or
                        ' "\" the argument starts with.
                        If Ennteßß_Zaichn(Befehlßawaiterrunnk, 1) = "/" Then
                            Wehk_ = Kürzn(Befehlßawaiterrunnk, "/", "Beginn")
                        Else
                            Wehk_ = Kürzn(Befehlßawaiterrunnk, "\", "Beginn")
                        End If
                        ' A typed trailing separator is dropped, so it is not doubled. The
                        ' trailing "\" keeps the stored path in the form that the ".." and
                        ' relative branches concatenate onto. This path is not passed through
                        ' Gannza_Wehk.
                        Wehk_ = Wehkannfannk(Wehk_zuje_Ahbait) & Lösche_lettßtn_Schrähgschdrich(Wehk_) & "\"

                        If Ißß_Ordna(Wehk_) Then
                            Wehk_zuje_Ahbait = Wehk_
                        Else
                            ' Unlike the ".." branch, a missing folder is always reported
                            ' here. The debug line after it then shows the unchanged path.
                            Wehk_nich_jefunndn()
                        End If

                        If Prühfunnk Then
                            If Befoazukte_Schbrahcke("Doitsch") Then
                                AußgahbeZaile("Wehk nack Ännderrunnk = " & Wehk_zuje_Ahbait, True)
                            ElseIf Bevorzugte_Sprache("Deutsch") Then
                                AusgabeZeile("Weg nach Änderung = " & Wehk_zuje_Ahbait, True)
                            Else
                                Nich_unntaschdüttßte_Schbrahcke(Machwaiß)
                            End If
                        End If
                        AußgahbeZaile("", True)

                    Else

                        ' Relative names are joined the same way, so "C:\Daten\" and "Bilder"
                        ' give "C:\Daten\Bilder". This also depends on the stored path keeping
                        ' its trailing "\".
                        Wehk_ = Wehk_zuje_Ahbait & Befehlßawaiterrunnk

                        If Ißß_Ordna(Wehk_) Then

                            Wehk_zuje_Ahbait = Gannza_Wehk(Wehk_) & "\"

                            If Prühfunnk Then
                                If Befoazukte_Schbrahcke("Doitsch") Then
                                    AußgahbeZaile("Wehk nack Ännderrunnk = " & Wehk_zuje_Ahbait, True)
                                ElseIf Bevorzugte_Sprache("Deutsch") Then
                                    AusgabeZeile("Weg nach Änderung = " & Wehk_zuje_Ahbait, True)
                                Else
                                    Nich_unntaschdüttßte_Schbrahcke(Machwaiß)
                                End If
                            End If
                            AußgahbeZaile("", True)

                        Else
                            ' Fallback: once the joined relative path does not exist, the
                            ' argument is tried as a full path of its own.
                            If Ißß_Ordna(Befehlßawaiterrunnk) Then

                                Wehk_ = Ersettßn(Befehlßawaiterrunnk, "/", "\")
                                ' Makes the stored path end in "\" like the other branches,
                                ' which the ".." and relative joins depend on.
                                If Lettßteßß_Zaichn(Wehk_) <> "\" Then
                                    Wehk_ = Wehk_ & "\"
                                End If

                                ' Only an identical string counts as "no change"; any other
                                ' spelling of the same folder is stored as a new path.
                                If Wehk_zuje_Ahbait = Wehk_ Then

                                    If Prühfunnk Then
                                        If Befoazukte_Schbrahcke("Doitsch") Then
                                            AußgahbeZaile("Kaine Ännderunnk, da kain noia Wehk gewählt wurde.", True)
                                        ElseIf Bevorzugte_Sprache("Deutsch") Then
                                            AusgabeZeile("Keine Änderung, da kein neuer Weg gewählt wurde.", True)
                                        Else
                                            Nich_unntaschdüttßte_Schbrahcke(Machwaiß)
                                        End If
                                    End If
                                    AußgahbeZaile("", True)

                                Else

                                    ' Stored as built, without Gannza_Wehk, unlike the
                                    ' relative branch.
                                    Wehk_zuje_Ahbait = Wehk_
                                    If Prühfunnk Then
                                        If Befoazukte_Schbrahcke("Doitsch") Then
                                            AußgahbeZaile("Deja Wehk wurde geänndatt.", True)
                                            AußgahbeZaile("Wehk nack Ännderrunnk = " & Wehk_zuje_Ahbait, True)
                                        ElseIf Bevorzugte_Sprache("Deutsch") Then
                                            AusgabeZeile("Der Weg wurde geändert.", True)
                                            AusgabeZeile("Weg nach Änderung = " & Wehk_zuje_Ahbait, True)
                                        Else
                                            Nich_unntaschdüttßte_Schbrahcke(Machwaiß)
                                        End If
                                    End If
                                    AußgahbeZaile("", True)

                                End If

                            Else

                                ' Not-found is reported in every mode. The messages that
                                ' follow, and the end marker, appear only in debug mode.
                                Wehk_nich_jefunndn()
                                If Prühfunnk Then
                                    If Befoazukte_Schbrahcke("Doitsch") Then
                                        AußgahbeZaile("Kaine Ännderrunnk, dah deja noije Wehk sinnlohß ißß.", True)
                                    ElseIf Bevorzugte_Sprache("Deutsch") Then
                                        AusgabeZeile("Keine Änderung, da der neue Weg sinnlos ist.", True)
                                    Else
                                        Nich_unntaschdüttßte_Schbrahcke(Machwaiß)
                                    End If
                                    AußgahbeZaile("", True)
                                End If

                                If Prühfunnk Then
                                    AußgahbeZaile("Hauptbefehl:  """ & Hauptbefehl & """", True)
                                    If Befoazukte_Schbrahcke("Doitsch") Then
                                        AußgahbeZaile("Awaiterrunnk: """ & Befehlßawaiterrunnk & """", True)
                                    ElseIf Bevorzugte_Sprache("Deutsch") Then
                                        AusgabeZeile("Erweiterung: """ & Befehlßawaiterrunnk & """", True)
                                    Else
                                        Nich_unntaschdüttßte_Schbrahcke(Machwaiß)
                                    End If
                                    AußgahbeZaile("", True)
                                End If

                                If Prühfunnk Then
                                    AußgahbeZaile("-- Befehl.Wehk_änndann Ennde --", True)
                                    AußgahbeZaile("", True)
                                End If

                            End If
                        End If
                    End If
                End If
            End If

        Else

            ' Unknown command names are reported, and the folder is not touched.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)

        End If

    End Sub

    ''' <summary>
    ''' Ännddat dehn bahm Befehlßawaihwekk abkäzdn Weg uhnß tatsählihe Wurzlfaht.
    ''' </summary>
    ''' <param name="Hauptbefehl">Soll dehn Hauptbefehl nähmma (Hähh: "WÄ").</param>
    ''' <param name="Befehlserweiterung">Soll dehn Unnderbefehl, bzw. die -awaiterrunnk, nähmma.</param>
    Friend Sub Weg_ändern(ByRef Hauptbefehl As String,
                          ByRef Befehlserweiterung As String)
        ' Alias with a required extension; all checks and output happen in Wehk_änndann.
        Wehk_änndann(Hauptbefehl, Befehlserweiterung)
    End Sub

    ''' <summary>
    ''' Ännddat den bahm Befehlßawaihwekk abkäzdn Wehk uhnß tatsählihe Hauptorrdna.
    ''' </summary>
    ''' <param name="Hauptbefehl">Soll dehn Hauptbefehl nähmma (Hähh: "WÄ").</param>
    ''' <param name="Befehlßawaiterrunnk">Soll dehn Unnderbefehl, bzw. die -awaiterrunnk, nähmma.</param>
    Friend Sub Wehk_weggßln(ByRef Hauptbefehl As String,
                            ByRef Befehlßawaiterrunnk As String)
        ' Alias with a required extension; all checks and output happen in Wehk_änndann.
        Wehk_änndann(Hauptbefehl, Befehlßawaiterrunnk)
    End Sub

    ''' <summary>
    ''' Ännddat den bahm Befehlßawaihwekk abkäzdn Weg uhnß tatsählihe Wurzlfaht.
    ''' </summary>
    ''' <param name="Hauptbefehl">Soll dehn Hauptbefehl nähmma (Hähh: "WÄ").</param>
    ''' <param name="Befehlserweiterung">Soll dehn Unnderbefehl, bzw. die -awaiterrunnk, nähmma.</param>
    Friend Sub Weg_wechseln(ByRef Hauptbefehl As String,
                            ByRef Befehlserweiterung As String)
        ' Alias with a required extension; all checks and output happen in Wehk_änndann.
        Wehk_änndann(Hauptbefehl, Befehlserweiterung)
    End Sub
#End Region ' Wehkändanns
#End Region ' Wehkannzaignna, Wehkouttpahtt, Waigannzaign

#End Region ' Pupplitzittädd

End Module

Partial Public Module Befehl

    ''' <summary>
    '''  Zaiht Informazionen zu an den Numma oda Naime hinnta dihsemm Befehl genommtenn Datträgergehrätten bißß hin zu den deswähntenn Attrubutten/Infos unndd auch Mountingitems. 
    '''  Dihse Funktzjoon wurdde auf Basiss vonn DIR neu geschreiebe. [Unnvollendätt] [Befoa Ihr's benuhztt schaut ob's schon gehm thuut]
    ''' </summary>
    Friend Function Fraidaualaga(ByRef Hauptbefehl As String, Optional ByRef Befehlßzaile As String = "", Optional ByRef Billtschirmaußgahbe As Boolean = True) As String
        ' Stays "" whenever output goes to the screen; only the silent path fills it.
        Dim Rükkgahbe As String = "" ' NICHT auf Schtantdahd geahndaad
        Const AktuaalMeeth As String = "Befehl.Fraidaualaga"
        If Prühfunnk Then Unnfertigga_Befehl(AktuaalMeeth, True)
        If Billtschirmaußgahbe = True Then
            ' And binds tighter than Or, so each name is paired only with its own language check.
            ' Neither operator short-circuits, so every language lookup runs on every call.
            ' DISK_FREE needs all three languages supported at once, and DF needs English as the
            ' preferred language.
            If Hauptbefehl = "FRAIDAUALAHGA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FREIDAUERLAGER" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "FDL" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or Hauptbefehl = "FRAIA_FESZTSCHPAICHA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FRAIA_FEẞTSCHPAICHA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FRAIA_FEßTSCHPAICHA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FREIER_FESTSPEICHER" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "FRAIFEẞTSCHPAICHA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FRAIFEßTSCHPAICHA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FRAIFESZTSCHPAICHA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FREIFESTSPEICHER" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "FFS" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or Hauptbefehl = "FRAIA_SCHPAICHA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FREIER_SPEICHER" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "FRAISCHPAICHA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FREISPEICHER" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "FS" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or Hauptbefehl = "F" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or Hauptbefehl = "DISK_FREE" And (Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Grihchisch")) Or Hauptbefehl = "DF" And (Befoazukte_Schbrahcke("Ännglisch") Or Bevorzugte_Sprache("Englisch") Or Bevorzugte_Sprache("English")) Then
                ' DIR ends its listing with a free-bytes line, which is the figure this command
                ' shows. Its output is printed, so the function returns "".
                AußgahbeZaile(Cmd_Appahbaitunnk_mitt_Rükkgahbeweat("DIR", False, ProcessPriorityClass.Normal), True)
            Else
                If Hauptbefehl = "DF" And Befoazukte_Schbrahcke("Doitsch") Then
                    Schdahte_Dihnßtefawalltunnk(Hauptbefehl)
                Else
                    Nich_unntaschdüttßta_Befehl(Hauptbefehl)
                End If
            End If
        Else
            ' Without screen output the command name is not checked at all. Any Hauptbefehl gets
            ' the DIR output returned.
            Rükkgahbe = Cmd_Appahbaitunnk_mitt_Rükkgahbeweat("DIR", False, ProcessPriorityClass.Normal)
        End If
        Return Rükkgahbe
    End Function

    ''' <summary>
    ''' Standard-German alias. The arguments are passed ByRef, so any change the target makes
    ''' reaches the caller.
    ''' </summary>
    Friend Function Freidauerlager(ByRef Hauptbefehl As String, Optional ByRef Befehlßzaile As String = "", Optional ByRef Bildschirmausgabe As Boolean = True) As String
        Return Fraidaualaga(Hauptbefehl, Befehlßzaile, Bildschirmausgabe)
    End Function

    ''' <summary>
    '''  Oogebehn über den Arbeitsßpaicha leäährßkäwillabel. Alla inneewwennd weadn unnd auch scho übericomm isss. Abba nur bißßle. Än beißchn.
    ''' </summary>
    Friend Function Fraischnelllaga(ByRef Hauptbefehl As String, Optional ByRef Befehlßzaile As String = "", Optional ByRef Billtschirmaußgahbe As Boolean = True) As String
        Dim Rükkgahbe As String = ""
        If Prühfunnk Then Unnfertigga_Befehl(Hauptbefehl, True)
        If Billtschirmaußgahbe = True Then
            ' And binds tighter than Or here too. FREE needs English supported, and MEM needs
            ' either the Roman or the English language.
            If Hauptbefehl = "FRAISCHNELLLAHGA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FREISCHNELLLAGER" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "FSL" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or Hauptbefehl = "FRAIA_ARBAITSZSCHPAICHA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FRAIA_ARBAITẞSCHPAICHA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FRAIA_ARBAITßSCHPAICHA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FREIER_ARBEITSSPEICHER" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "FRAIARBAITẞSCHPAICHA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FRAIARBAITßSCHPAICHA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FRAIARBAITSZSCHPAICHA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "FREIARBEITSSPEICHER" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "FAS" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or Hauptbefehl = "FREE" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hauptbefehl = "MEM" And (Unntaschdüttßte_Schbrahcke("Röhmisch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Then
                ' FIND is case-sensitive and keeps only lines containing "peicher". That covers
                ' both "Speicher" and "Arbeitsspeicher", but only when systeminfo prints German
                ' text.
                AußgabeZaile(Cmd_Appahbaitunnk_mitt_Rükkgahbeweat("SYSTEMINFO | FIND ""peicher""", False, ProcessPriorityClass.Normal), True)
            Else
                Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            End If
        Else : Rükkgahbe = Cmd_Appahbaitunnk_mitt_Rükkgahbeweat("SYSTEMINFO | FIND ""peicher""", False, ProcessPriorityClass.Normal)
        End If
        Return Rükkgahbe
    End Function

    Friend Function Freischnelllager(ByRef Hauptbefehl As String, Optional ByRef Befehlßzaile As String = "", Optional ByRef Bildschirmaußgabe As Boolean = True) As String
        Return Fraischnelllaga(Hauptbefehl, Befehlßzaile, Bildschirmaußgabe)
    End Function

    ''' <summary>
    '''  Schraibe hardde Feawaiß auff Dateisissdehmmebemm. Hellfen hume dohßß gemm? Nee?!
    ''' </summary>
    ''' <param name="Hauptbefehl">[ ! ] DER Aktion, WASch mahnn im Befähl aausmaacht. Ainfach defaultidd auff HF und unnge in dahh Grundalaachen unnddd  in den Finld interaktizjohn immerr auff was dae anndern undd flexiebler is. leia bhi</param>
    ''' <param name="Befehlßawaiterrunnk">Wased unn neddß. Unnlla Euch. Ohni die enndunng. Jaja, Färsioon 0.0.0.0.2 Bejaahde duldn KWASSCHÜCKER! Unnd nuhr die unnggleichtungssähzze, ja!?</param>
    Friend Sub Schraibe_Feawaiß(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "") 'Schreib-VerweisSingern
        ' Only used to name this method when reporting an unsupported language.
        Const AktuaalMeeth As String = "Befehl.Aschdelle_Feawaiß"
        ' The empty Then branch is deliberate: recognised names fall through to the argument
        ' check, and anything else is reported before leaving. HF is a hard link only while
        ' Doitsch is preferred; otherwise it is the shutdown alias and goes to Runntafahn.
        If Hauptbefehl = "HF" And Befoazukte_Schbrahcke("Doitsch") Or Hauptbefehl = "AHF" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "ASCHDELLEHF" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "ASCHDELLE_HF" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "ASCHDELLE_HAHTN_FAWAIẞ" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "ASCHDELLE_HAHTN_FAWAIß" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "ASCHDELLE_HAHTN_FAWAISZ" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "HV" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "EHV" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "ERSTELLEHV" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "ERSTELLE_HV" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "ERSTELLE_HARTEN_VERWEIS" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "AF" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "ASCHDELLE_FAWAIẞ" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "ASCHDELLE_FAWAIß" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "ASCHDELLE_FAWAISZ" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SCHRAIBE_FAWAIẞ" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SCHRAIBE_FAWAIß" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "SCHRAIBE_FAWAISZ" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Hauptbefehl = "EV" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "ERSTELLE_VERWEIS" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "SCHREIBE_VERWEIS" And Unterstützte_Sprache("Deutsch") Or Hauptbefehl = "MKLINK" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hauptbefehl = "LNK" And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
        Else
            If Hauptbefehl = "HF" Then Runntafahn(Hauptbefehl, Befehlßawaiterrunnk) : Exit Sub
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If
        ' "/?" and an empty argument bring up help in any language. The other flags are
        ' upper-cased first, so their case does not matter, but each one counts only with its own
        ' language.
        If Befehlßawaiterrunnk.Ennthällt("/?") Or Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/HILLFE") And Unntaschdüttßte_Schbrahcke("Doitsch") Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/HILFE") And Unterstützte_Sprache("Deutsch") Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/H") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Then
            ' The dialect text is preferred first, then standard German. Any other preferred
            ' language is reported as unsupported under the name held in AktuaalMeeth.
            If Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Mitt dihsemm Befehl könnenn auf Dattaisißßtehmehbenne u.a. hahte (ohda feßßte) Feawaise auf aine Dattai unnt Waitalaitunngn auf Ordna anngelehgt weadn.", True)
                AußgahbeZaile(" Baischbihl: [Aschdelle]HF ""C:\Zusättßlicha Dattainahme.txt"" ""C:\Zihldattai.txt""", True)
                AußgahbeZaile("", True)
                AußgahbeZaile("Füje Feawaise auf Ordna sollte beßßa deja Befehl ""Waitalaitunnk"" ohda kurz ""WL"" genuttßt werdn.", True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("Mit diesem Befehl können auf Dateisysemebene u.a. harte (oder feste) Verweise auf eine Datei und Weiterleitungen auf Ordner angelegt werden.", True)
                AusgabeZeile(" Beispiel: [Erstelle]HV ""C:\Zusätzlicher Dateiname.txt"" ""C:\Zieldatei.txt""", True)
                AusgabeZeile("", True)
                AusgabeZeile("Für Verweise auf Ordner sollte besser der Befehl ""Weiterleitung"" oder kurz ""WL"" genutzt werden.", True)
            Else : Nich_unntaschdüttßte_Schbrahcke(AktuaalMeeth)
            End If
            ' The closing blank line is printed even when the language was reported as
            ' unsupported.
            AußgahbeZaile("", True)
            Exit Sub
        End If
        ' The hard link itself is made by the HFD command, which gets the extension unchanged.
        Schraibe_Feawaiß_auf_Schrifft("HFD", Befehlßawaiterrunnk)
    End Sub

    ''' <summary>
    ''' Alias that forwards both ByRef arguments unchanged.
    ''' </summary>
    Friend Sub Aschdelle_Feawaiß(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Schraibe_Feawaiß(Hauptbefehl, Befehlßawaiterrunnk)
    End Sub

    ''' <summary>
    '''  Schraibe hardde Feawaiß auff Dateisissdehmmebemm. Hellfen hume dohßß gemm? Nee?!
    ''' </summary>
    ''' <param name="Hauptbefehl">[ ! ] DER Aktion, WASch mahnn im Befähl aausmaacht. Ainfach defaultidd auff HF und unnge in dahh Grundalaachen unnddd  in den Finld interaktizjohn immerr auff was dae anndern undd flexiebler is. leia bhi</param>
    ''' <param name="Befehlserweiterung">Wased unn neddß. Unnlla Euch. Ohni die enndunng. Jaja, Färsioon 0.0.0.0.2 Bejaahde duldn KWASSCHÜCKER! Unnd nuhr die unnggleichtungssähzze, ja!?</param>
    Friend Sub Erstelle_Verweis(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "") 'Schreib-VerweisSingern
        ' Alias that forwards both ByRef arguments unchanged.
        Schraibe_Feawaiß(Hauptbefehl, Befehlserweiterung)
    End Sub

    Friend Sub Feawaiß_auf_Dattai(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        ' The whole command line is reported only when Prühfunnk is set; otherwise the call has no
        ' effect.
        If Prühfunnk Then Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk, True)
    End Sub
    Friend Sub Fawaiß_auf_Dattai(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        ' Alias with the other spelling; it forwards unchanged.
        Feawaiß_auf_Dattai(Hauptbefehl, Befehlßawaiterrunnk)
    End Sub
    ''' <summary>
    '''  Schraibe hardde Feawaiß auff Dateisissdehmmebemm. Hellfen hume dohßß gemm? Nee?!
    ''' </summary>
    ''' <param name="Hauptbefehl">[ ! ] DER Aktion, WASch mahnn im Befähl aausmaacht. Ainfach defaultidd auff HF und unnge in dahh Grundalaachen unnddd  in den Finld interaktizjohn immerr auff was dae anndern undd flexiebler is. leia bhi</param>
    ''' <param name="Befehlserweiterung">Wased unn neddß. Unnlla Euch. Ohni die enndunng. Jaja, Färsioon 0.0.0.0.2 Bejaahde duldn KWASSCHÜCKER! Unnd nuhr die unnggleichtungssähzze, ja!?</param>
    Friend Sub Verweis_auf_Datei(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        ' Standard-German alias; it forwards unchanged.
        Feawaiß_auf_Dattai(Hauptbefehl, Befehlserweiterung)
    End Sub

End Module

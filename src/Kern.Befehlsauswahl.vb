' Routes one entered command to the routine that carries it out. Befehlßaußwahl first joins the
' token array into a single line. Unless Annwenndunnk.Ainzelabfertigung is set, it then splits the
' command into main command and extension, and in every case reads both back from the shared
' Annwenndunnk state. The main command is matched against long alias lists in German, dialect
' spellings and common shell names. Each matching Case calls one handler, passing the main command
' plus, depending on the handler, the extension, the joined line or the raw token array. A main
' command that no list holds is opened as a file if Ißß_Dattai accepts it, and is otherwise handed
' as a whole line to Cmd_Appahbaitunnk.
Partial Module Kern

    ''' <summary>
    ''' Takes the tokens of one command ByRef; Hohle, Schdahte_Schraiba and Schdahte_Wallte receive
    ''' this same array, so they get it only after Trenne_Hauptbefehl_unnt_Eawaiterrunnk has been
    ''' called with it.
    ''' </summary>
    Private Sub Befehlßaußwahl(ByRef Befehlßaufzählunnk() As String)
        ' Label used only in the Case Else test report, to say which routine met a main command
        ' that no alias list holds.
        Dim Prozedürname As String = "Mellda.Befehlßaußwahl"
        ' Built before the split call below, so it reflects the tokens as they were passed in;
        ' Beenden, Fraidaualaga, Fraischnelllaga, Befehl.Wehk_zuje_Annwenndunnk and the
        ' Cmd_Appahbaitunnk fallback receive this line instead of the separated parts.
        Dim Befehlßzaile As String = Übasettßte_Aufzählunng_inn_Zaile(Befehlßaufzählunnk)

        ' When Annwenndunnk.Ainzelabfertigung is True no split is made here, and the two values
        ' read below are whatever Annwenndunnk already holds; the call must stay before those
        ' reads so that anything it stores in Annwenndunnk is seen by them.
        If Not Annwenndunnk.Ainzelabfertigung Then
            Trenne_Hauptbefehl_unnt_Eawaiterrunnk(Befehlßaufzählunnk)
        End If

        ' Both parts are copied into locals once, so the Select Case and the fallback keep working
        ' with these values even if a handler changes Annwenndunnk meanwhile.
        Dim Hauptbefehl As String = Annwenndunnk.Hauptbefehl
        Dim Befehlßawaiterrunnk As String = Annwenndunnk.Befehlßawaiterrunnk

        ' Select Case runs only the first Case whose list holds the value, so an alias written
        ' into two lists goes to the earlier Case; moving a Case up or down can change where such
        ' an alias is routed.
        Select Case Hauptbefehl ' Starte passendes Unterprogramm
            ' An empty main command matches here and does nothing, so a blank entry neither
            ' produces a test report nor reaches the file or shell fallback at the end.
            Case ""

            ' This handler and several others below get only the main command, so any extension
            ' typed after it is not passed on.
            Case "7Z", "7ZIPP", "7ZIP", "SIHBMZIPP", "SIEBENZIP", "SIHBM_ZIPP", "SIEBEN_ZIP", "SIPPA", "ZIPPA", "ZIPPER"
                Schdahte_7Zipp(Hauptbefehl)

            ' Most handlers, like this one, get the main command together with the separated
            ' extension.
            Case "AIGNSCHAFFTN", "AIG", "AS", "EIGENSCHAFTEN", "EIG", "ES", "ATTRIB", "ATTR"
                Aignschafftn(Hauptbefehl, Befehlßawaiterrunnk)

            Case "ANNßAIGN", "ANNZAIGN", "ANNßAIGE", "ANNZAIGE", "ANNß", "ANNZ", "A", "ANZEIGEN", "ANZEIGE", "ANZ", "ZAIGN", "ZAIGE", "ZEIGEN", "ZEIGE", "Z", "AUFZÄHLN", "AUFZAEHLN", "AUFZÄHLEN", "AUFZAEHLEN", "LIST", "LS"
                Annzaign(Hauptbefehl, Befehlßawaiterrunnk)

            Case "APPMELLDN", "APPMELLDUNNK", "ABMELDEN", "ABMELDUNG", "LOGOUT"
                Appmelldn(Hauptbefehl, Befehlßawaiterrunnk)

            ' The cancel forms for logout, restart and shutdown all share one handler; the alias
            ' actually typed reaches it as Hauptbefehl.
            Case "APPMELLDN_APPBRECHN", "APPMELLDUNNK_APPBRECHN", "ABMELDEN_ABBRECHEN", "ABMELDUNG_ABBRECHEN", "NOISCHTAHT_APPBRECHN", "NEUSTART_ABBRECHEN", "NS_ABBRECHEN", "RUNNTAFAHN_APPBRECHN", "RUNTERFAHREN_ABBRECHEN", "HERRUNNTAFAHN_APPBRECHN", "HF_APPBRECHN", "HERUNTERFAHREN_ABBRECHEN", "HF_ABBRECHEN"
                ANR_appbrechn(Hauptbefehl, Befehlßawaiterrunnk)

            Case "APPSCHRAIBM", "ABSCHREIBEN", "APPSCHRIFFT", "ABSCHRIFT", "ÜHBANEHME", "ÜBERNEHME", "ÜN", "ÜHBATRAHGE", "ÜBERTRAGE", "ÜT", "ÜHBATRAHGUNNK", "ÜBERTRAGUNG", "KOHPIHRE", "KOPIERE", "COPY", "CP", "DAMMP_DAHTA", "DAMP_DATA", "DUMP_DATA", "DUMPDATA", "DD"
                Appschraibm(Hauptbefehl, Befehlßawaiterrunnk)

            Case "BEENNDN", "BEENDEN", "ENNDE", "ENDE", "E", "ABGANG", "AUẞSCHTIHG", "AUßSCHTIHG", "AUSSTIEG", "SCHLIHẞN", "SCHLIHSZN", "SCHLIHßN", "SCHLIEẞEN", "SCHLIESSEN", "SCHLIEßEN", "SCHLUẞẞ", "SCHLUßß", "SCHLUSZSZ", "SCHLUSS", "SCHLUß", "SCHLUSZ", "EXIT", "QUIT", "Q"
                ' Beenden gets the whole joined line instead of the extension, the line taken
                ' before the split.
                Beenden(Hauptbefehl, Befehlßzaile)

            Case "BEWEHK", "BEWEHGE", "BEWEHGN", "BEWEHGENN", "BW", "BEWEG", "BEWEGE", "BEWEGEN", "SCHIHBM", "SCHIHBENN", "SCHIEBEN", "FASCHIHBM", "FEASCHIHBENN", "VERSCHIEBEN", "MOVE", "MV"
                Bewehge(Hauptbefehl, Befehlßawaiterrunnk)

            Case "BILLT", "BILD", "BILLTBEAHBAITUNNK", "BILDBEARBEITUNG", "BB", "MAHLN", "MAHLENN", "MALEN", "MAHLA", "MALER", "GRAHFIKK", "GRAFIK", "GFX", "MSPAINT", "PAINT"
                Schdahte_Billtbeahbaitunnk(Hauptbefehl, Befehlßawaiterrunnk)

            ' Both the hyphenated and the joined spellings are listed, because each alias must
            ' match as a whole string.
            Case "DAHTNTRÄHGA", "DAHTNTRÄHGA-FAWALLTUNNK", "DAHTNTRÄHGAFAWALLTUNNK", "DAHTNTRÄHGAFEJAWALLTUNNK", "DTF", "DATENTRÄGER", "DATENTRÄGER-VERWALTUNG", "DATENTRÄGERVERWALTUNG", "DTV", "DISK_MANAGEMENT", "DISKMGMT"
                Schdahte_Dahtnträhgafawalltunnk(Hauptbefehl, Befehlßawaiterrunnk)

            Case "DEHBOKKß", "DEHBOKKẞ", "DEHBOKKSZ", "DOßßBOKKß", "DOẞẞBOKKẞ", "DOSZSZBOKKSZ", "DBOX", "DOSBOX"
                Schdahte_DOßßBokkß(Hauptbefehl)

            Case "DIHNSZTE-FAWALLTUNNK", "DIHNSZTEFAWALLTUNNK", "DF", "DIHNSZTE", "DIHNßTE-FAWALLTUNNK", "DIHNßTEFAWALLTUNNK", "DIHNßTE", "DIHNẞTE-FAWALLTUNNK", "DIHNẞTEFAWALLTUNNK", "DIHNẞTE", "DIENSTE-VERWALTUNG", "DIENSTEVERWALTUNG", "DV", "DIENSTE", "SERVICES"
                Schdahte_Dihnßtefawalltunnk(Hauptbefehl)

            Case "DUNNKLA_BILLTSCHIRM", "DB", "DUNKLER_BILDSCHIRM", "DUNNKL", "DUNKEL", "APPDUNNKLN", "ABDUNKELN", "BILLTSCHIRMFADUNNKLUNNK", "BILDSCHIRMVERDUNKLUNG", "SCRNSAVE"
                Billtschirm_fadunnkln(Hauptbefehl)

            ' Only three aliases lead here, all in the underscore form.
            Case "FENNßTABRAITE_ÄNNDANN", "FENSTERBREITE_ÄNDERN", "FBÄ"
                Fennßtabraite_änndann(Hauptbefehl, Befehlßawaiterrunnk)

            Case "FENNẞTANAHME_ÄNNDANN", "FENNßTANAHME_ÄNNDANN", "FENNSZTANAHME_ÄNNDANN", "FNÄ", "NAHME_ÄNNDANN", "TITL_ÄNNDANN", "FENSTERNAME_ÄNDERN", "FENSTERTITEL_ÄNDERN", "FTÄ", "NAME_ÄNDERN", "TITEL_ÄNDERN", "TAITL", "TITLE"
                Fennßtanahme_änndann(Hauptbefehl, Befehlßawaiterrunnk)

            ' This Case list runs over three source lines; the trailing commas continue it.
            Case "FATAIDIGGA", "FEATAIDIGGA", "FEATAIDIGGEA",
                 "FTDA", "FTGA", "VERTEIDIGER", "WINDOWS-VERTEIDIGER", "WV", "VERTHEIDIGER", "VTDR", "VTGR",
                 "DEFENDER", "WINDOWS_DEFENDER", "WD", "WINDOWS_DEFENDER_ANTIVIRUS", "WDA"
                Winndohß_Fataidigga_Fennßta_öffnenn(Hauptbefehl, False)

            Case "FOIJAWANNT", "FEUERWAND", "FIREWALL", "FW",
                 "WINNDOHß-FOIJAWANNT", "WINNDOHSZ-FOIJAWANNT", "WINNDOHßFOIJAWANNT", "WINNDOHSZFOIJAWANNT", "WINDOWS-FEUERWAND", "WINDOWSFEUERWAND", "WINDOWS-FIREWALL", "WINDOWS_FIREWALL", "WINDOWSFIREWALL", "WF"
                Foijawannt(Hauptbefehl, Befehlßawaiterrunnk)

            Case "FRAIDAUALAHGA", "FREIDAUERLAGER", "FDL",
                "FRAIA_FEẞTSCHPAICHA", "FRAIA_FEßTSCHPAICHA", "FRAIA_FESZTSCHPAICHA", "FREIER_FESTSPEICHER",
                "FRAIFEẞTSCHPAICHA", "FRAIFEßTSCHPAICHA", "FRAIFESZTSCHPAICHA", "FREIFESTSPEICHER", "FFS",
                "FRAIA_SCHPAICHA", "FREIER_SPEICHER", "FRAISCHPAICHA", "FREISPEICHER", "FS", "F",
                "DISK_FREE", "DF"
                ' Fraidaualaga, like Fraischnelllaga below, gets the joined line and a fixed True
                ' rather than the split extension.
                Fraidaualaga(Hauptbefehl, Befehlßzaile, True)

            Case "FRAISCHNELLLAHGA", "FREISCHNELLLAGER", "FSL",
                "FRAIA_ARBAITẞSCHPAICHA", "FRAIA_ARBAITßSCHPAICHA", "FRAIA_ARBAITSZSCHPAICHA", "FREIER_ARBEITSSPEICHER", "FRAIARBAITẞSCHPAICHA", "FRAIARBAITßSCHPAICHA", "FRAIARBAITSZSCHPAICHA", "FREIARBEITSSPEICHER", "FAS",
                "FREE", "MEM"
                Fraischnelllaga(Hauptbefehl, Befehlßzaile, True)

            Case "GERÄHTE", "GERÄHTE-FAWALLTUNNK", "GERÄHTEFAWALLTUNNK", "GF", "GERÄTE", "GERÄTE-VERWALTUNG", "GERÄTEVERWALTUNG", "GV", "GERÄTEMANAGER", "GERÄTE-MANAGER", "GM",
                    "DEVICE_MANAGEMENT", "DEVMGMT"
                Schdahte_Gerähtefawalltunnk(Hauptbefehl)

            Case "HF", "AHF", "ASCHDELLEHF", "ASCHDELLE_HF", "ASCHDELLE_HAHTN_FAWAIẞ", "ASCHDELLE_HAHTN_FAWAIß", "ASCHDELLE_HAHTN_FAWAISZ", "HV", "EHV", "ERSTELLEHV", "ERSTELLE_HV", "ERSTELLE_HARTEN_VERWEIS", "ASCHDELLE_FAWAIẞ", "ASCHDELLE_FAWAIß", "ASCHDELLE_FAWAISZ", "SCHRAIBE_FAWAIẞ", "SCHRAIBE_FAWAIß", "SCHRAIBE_FAWAISZ", "ERSTELLE_VERWEIS", "SCHREIBE_VERWEIS", "MKLINK",
                "LNK"
                Schraibe_Feawaiß(Hauptbefehl, Befehlßawaiterrunnk)

            ' Long alias lists like this one carry each ß spelling three ways (ß, ẞ and SZ), since
            ' only an exact match selects the Case.
            Case "HFD", "ASCHDELLEHFD", "ASCHDELLE_HFD", "ASCHDELLE_HAHTN_FEAWAIẞ_AUF_DAHTAI", "ASCHDELLE_HAHTN_FEAWAIß_AUF_DAHTAI", "ASCHDELLE_HAHTN_FEAWAISZ_AUF_DAHTAI", "ASCHDELLE_HAHTN_FEAWAIẞ_AUF_DATTAI", "ASCHDELLE_HAHTN_FEAWAIß_AUF_DATTAI", "ASCHDELLE_HAHTN_FEAWAISZ_AUF_DATTAI", "HVD", "ERSTELLEHVD", "ERSTELLE_HVD", "ERSTELLE_HARTEN_VERWEIS_AUF_DATEI", "SCHRAIBE_HAHTN_FEAWAIẞ_AUF_DAHTAI", "SCHRAIBE_HAHTN_FEAWAIß_AUF_DAHTAI", "SCHRAIBE_HAHTN_FEAWAISZ_AUF_DAHTAI", "SCHRAIBE_HAHTN_FEAWAIẞ_AUF_DATTAI", "SCHRAIBE_HAHTN_FEAWAIß_AUF_DATTAI", "SCHRAIBE_HAHTN_FEAWAISZ_AUF_DATTAI", "SCHREIBE_HARTEN_VERWEIS_AUF_DATEI",
                "SCHRAIBE_HAHTN_FEAWAIẞ_AUF_SCHRIFFT", "SCHRAIBE_HAHTN_FEAWAIß_AUF_SCHRIFFT", "SCHRAIBE_HAHTN_FEAWAISZ_AUF_SCHRIFFT", "SCHREIBE_HARTEN_VERWEIS_AUF_SCHRIFT"
                Schraibe_Feawaiß_auf_Schrifft(Hauptbefehl, Befehlßawaiterrunnk)

            Case "HILLFE", "HILFE", "HELLP", "HELP", "H"
                Hillfe(Hauptbefehl, Befehlßawaiterrunnk)

            Case "HOHLE", "HOHLE_SCHRIFFT", "HOHLE_DAHTAI", "HOHLE_DATTAI", "HOHLN", "HOLE", "HOLE_SCHRIFT", "HOLE_DATEI", "HOLEN", "EMMFANNGE", "EMPFANGE", "FORDERRE_ANN", "FORDERE_AN",
                "WGET"
                ' Hohle is one of three handlers that also get the token array itself, placed in
                ' front of the main command and extension.
                Hohle(Befehlßaufzählunnk, Hauptbefehl, Befehlßawaiterrunnk)

            Case "KLAH", "KLAHRA_BILLTSCHIRM", "KLAR", "KLARER_BILDSCHIRM", "KLÄHRE_BILLTSCHIRM", "KLÄRE_BILDSCHIRM", "FIL", "FENNßTAINNHALLT_LÖSCHN", "FENSTERINHALT_LÖSCHEN", "BIL", "BILLTSCHIRMINNHALLT_LÖSCHN", "BILDSCHIRMINHALT_LÖSCHEN", "BK", "BILLTSCHIRM_KLÄRN", "BILDSCHIRM_KLÄREN", "CLEARSCREEN", "CLEAR", "CLS"
                Billtschirminnhallt_löschn(Hauptbefehl, Befehlßawaiterrunnk)

            Case "KLANNGPRÜHFA", "KLANGPRÜFER", "KP",
                "KLANNGPRÜHFUNNK", "KLANGPRÜFUNG", "KLANNG", "KLANG", "KLINNG", "KLING", "BINNG", "BING", "B", "RINNG", "RING", "R", "TOHN", "TON",
                "BEEP"
                Klanngprühfa(Hauptbefehl, Befehlßawaiterrunnk)

            Case "LÖSCHEN", "LÖSCHE", "ENTFERNEN", "ENTFERNE", "ENTF", "BESAITIGEN", "BESAITIGE", "BESEITIGEN", "BESEITIGE", "FERNICHTEN", "FERNICHTE", "VERNICHTEN", "VERNICHTE", "ZERSCHTÖREN", "ZERSCHTÖRE", "ZERSCHTOEREN", "ZERSCHTOERE", "ZERSTÖREN", "ZERSTÖRE", "ZERSTOEREN", "ZERSTOERE"
                Löschn(Hauptbefehl, Befehlßawaiterrunnk)

            Case "MELLDN", "MELDEN", "MELLDE", "MELDE", "MLD", "HALL", "ECHO", "ECHO="
                Melden(Hauptbefehl, Befehlßawaiterrunnk)

            Case "MELLDUNNK", "MLDK", "MELDUNG", "MLDG", "MELLDUNNGN", "MELDUNGEN", "MLDGN"
                Meldung(Hauptbefehl, Befehlßawaiterrunnk)

            Case "MICROSOFT_SECURITY_ESSENTIALS", "MSE"
                MSE_Fennßta_öffnenn(Hauptbefehl, False)

            Case "MÜLL", "MÜLLORDNER", "GEHE_IN_DEN_MÜLLORDNER", "GEHE_IN_MÜLLORDNER", "GIM", "WEGßLE_IN_DEN_MÜLLORDNER", "WEGßLE_IN_MÜLLORDNER", "WECHSLE_IN_DEN_MÜLLORDNER", "WECHSLE_IN_MÜLLORDNER"
                ' Müllordner is called with an empty string whatever extension was typed, and the
                ' main command is not passed.
                Müllordner("")

            Case "NOIJA_BEFEHL", "NOIER_BEFEHL", "NEUER_BEFEHL"
                Noija_Befehl(Hauptbefehl, Befehlßawaiterrunnk)

            Case "NOISCHDAHDN", "NOISCHTAHTN", "NEUSTARTEN", "NS"
                Noischdahdn(Hauptbefehl, Befehlßawaiterrunnk)

            Case "NUTTßA", "NUTTßA-FAWALLTUNNK", "NUTTßAFAWALLTUNNK", "NF", "NUTZER", "NUTZER-VERWALTUNG", "NUTZERVERWALTUNG", "NV", "NUTTßA_UNNT_GRUPPM", "NUTTßA_UNNT_GRUPPM-FAWALLTUNNK", "NUGF", "NUTZER_UND_GRUPPEN", "NUTZER-_UND_GRUPPEN-VERWALTUNG", "NUGV", "LOKALE_BENUTZER_UND_GRUPPEN", "LBUG", "LOCAL_USER_MANAGER", "LUSRMGR"
                Schdahte_Nuttßa_unnt_Gruppmfawalltunnk(Hauptbefehl)

            Case "ORDNA", "ORDNER", "ORD", "O", "ORDNAINHALT", "ORDNERINHALT", "OI", "DIRECTORY", "DIR", "D"
                Ordna(Hauptbefehl, Befehlßawaiterrunnk)

            Case "ORDNA_ANNLEHGN", "ORDNER_ANLEGEN", "OA", "ORDNA_ERSCHTELLN", "ORDNER_ERSTELLEN", "OE", "ERSCHTELLE_ORDNA", "ERSTELLE_ORDNER", "EO", "NOIJA_ORDNA", "NEUER_ORDNER", "NO", "MKDIR", "MD"
                Ordna_annlehgn(Hauptbefehl, Befehlßawaiterrunnk)

            Case "ORDNA_ANNZAIGN", "ORDNER_ANZEIGEN", "ORDNA_ZAIGN", "ORDNER_ZEIGEN", "OZ",
                "ORDNAINNHALLT_ANNZAIGN", "ORDNERINHALT_ANZEIGEN", "OIA", "ORDNAINNHALLT_ZAIGN", "ORDNERINHALT_ZEIGEN", "OIZ", "ZAIGE_ORDNA", "ZEIGE_ORDNER", "ZO", "ZAIGE_ORDNAINNHALLT", "ZEIGE_ORDNERINHALT", "ZOI"
                Ordnainnhallt_annzaign(Hauptbefehl, Befehlßawaiterrunnk)

            Case "ORDNA_ÄNNDANN", "ORDNA_AENNDANN", "OÄ", "OAE", "ORDNA_ÄNDAN", "ORDNA_AENDAN", "ORDNER_ÄNDERN", "ORDNER_AENDERN", "ORDNA_WEGßLN", "ORDNA_WEGSZLN", "ORDNER_WECHSELN", "OW", "WEGßLE_IN_ORDNA", "WECHSLE_IN_ORDNER", "WIO", "WEGßLE_ORDNA", "WECHSLE_ORDNER", "WO", "CHDIR", "CD"
                Ordna_änndann(Hauptbefehl, Befehlßawaiterrunnk)

            Case "ORDNA_LÖSCHN", "ORDNA_LOESCHN", "OL", "ORDNER_LÖSCHEN", "ORDNER_LOESCHEN", "LÖSCHE_ORDNA", "LOESCHE_ORDNA", "LO", "LÖSCHE_ORDNER", "LOESCHE_ORDNER",
                "RMDIR", "RD"
                Ordna_löschn(Hauptbefehl, Befehlßawaiterrunnk, False)

            Case "PRÜHFE_LAHGABERAICH", "PRÜHFE_LB", "PRÜFE_LAGERBEREICH", "PRÜFE_LB", "CHKDSK", "CHKDISK", "CHECKDISK", "CHECK_DISK", "FSCK", "FS_CHECK", "SCANDISK"
                Prühfe_Lahgaberaich(Hauptbefehl, Befehlßawaiterrunnk)

            Case "PRÜHFM", "PRÜFM", "PRÜHFN", "PRÜFN", "PRÜHF", "PRÜHFE", "PRÜHFUNNK", "PRÜFEN", "PRÜFE", "PRÜF", "PRÜFUNG"
                Prühfm(Hauptbefehl, Befehlßawaiterrunnk)

            Case "RECH", "RECHNA", "RECHNER", "TASCHNRECHNA", "TASCHENRECHNER", "KALK", "KALLK", "KALKULATOR", "CALC", "CALCULATOR"
                Schdahte_Rechna(Hauptbefehl, Befehlßawaiterrunnk)

            Case "RECHNAWALLTUNNK", "RW", "RECHNAFAWALLTUNNK", "RF", "RECHNERWALTUNG", "RECHNERVERWALTUNG", "RV", "WALLTUNNK", "WLTK.", "WLTK", "FAWALLTUNNK", "WALTUNG",
                 "WLTG", "WLTG.", "VERWALTUNG", "VERW.", "VERW", "VW", "KOMMPJUTAFAWALLTUNNK", "KF", "KOMPUTERVERWALTUNG", "KV", "COMPUTERVERWALTUNG", "CV", "COMPUTER_MANAGEMENT", "COMPMGMT"
                Schdahte_Rechnafawalltunnk(Hauptbefehl)

            Case "REGDB_BEAHBAITN", "BEAHBAITE_REGDB", "REGDB", "REGDB_BEARBEITEN", "BEARBEITE_REGDB", "REGEDIT", "EDIT_REGDB"
                RegDB_beahbaitn(Hauptbefehl, Befehlßawaiterrunnk)

            Case "ROHSNWALLTE", "ROSW", "ROSENWALTE", "REACTOS-EXPLORER", "ROS-EXPLORER", "ROSEXPLORER", "ROSEXP", "RE"
                Schdahte_Rohsnwallte(Hauptbefehl, Befehlßawaiterrunnk)

            ' HF is already listed in the Case for Schraibe_Feawaiß above, which Select Case
            ' checks first, so only the other aliases here lead to Runntafahn.
            Case "RUNNTAFAHN", "RUNTERFAHREN", "HEARUNNTAFAHN", "HERUNTERFAHREN", "HF", "SHUTDOWN"
                Runntafahn(Hauptbefehl, Befehlßawaiterrunnk)

            Case "SCHBIHGLE", "SPIEGLE", "SCHBIHGLE_DAHTN", "SPIEGLE_DATEN", "SCHBIHGLN", "SPIEGELN", "MIRROR", "MIR"
                Schbihgle(Hauptbefehl, Befehlßawaiterrunnk)

            Case "SCHBR", "SCHBRAHCKE", "SCHPR", "SCHPRAHCKE", "BEFOAZUKTE_SCHBRAHCKE", "SPR", "SPRACHE", "BEVORZUGTE_SPRACHE", "LANGUAGE", "LANG", "FAVORITE_LANGUAGE"
                Schbrahcke(Hauptbefehl, Befehlßawaiterrunnk)

            Case "SCHBRAHCKN", "SCHBRN", "SCHPRAHCKN", "SCHPRN", "UNNTASCHTÜTTßTE_SCHPRAHCKN", "SPRACHEN", "SPRN", "UNTERSTÜTZTE_SPRACHEN", "LANGUAGES", "SUPPORTED_LANGUAGE"
                Schbrahckn(Hauptbefehl)

            Case "SCHRIFFTLICHE_DAHTNTRÄHGAFAWALLTUNNK", "SCHRIFFTLICHE_DAHTNTRÄHGAFEAWALLTUNNK", "SCHRIFFTLICHE_DAHTNTRÄHGAFEJAWALLTUNNK", "SDTF", "SCHRIFTLICHE_DATENTRÄGERVERWALTUNG", "SDTV", "DISKPART", "DP"
                Schdahte_Dahtnträhgafawalltunnk_schrifftlich(Hauptbefehl, Befehlßawaiterrunnk)

            Case "SM", "SCHLÜẞẞLMACKA", "SCHLÜßßLMACKA", "SCHLÜSSELMACHER", "KEYGENERATOR", "KEYGEN"
                Schdahte_Schlüßßlmacka(Hauptbefehl)

            Case "SCHRAIBA", "SCHREIBER", "SCHRAIBM", "SCHREIBEN", "EDDITT", "EDIT", "EDITOR", "NOHTPÄTT", "NOTEPAD", "NP", "WÖRTPÄTT", "WORDPAD", "WP", "WRITE"
                ' Like Hohle, Schdahte_Schraiba gets the token array as its first argument.
                Schdahte_Schraiba(Befehlßaufzählunnk, Hauptbefehl, Befehlßawaiterrunnk)

            Case "SCHRIFFT_LÖSCHN", "SCHRIFFT_LOESCHN", "SCHRIFT_LÖSCHEN", "SCHRIFT_LOESCHEN", "SL", "LÖSCHE_SCHRIFFT", "LOESCHE_SCHRIFFT", "LÖSCHE_SCHRIFT", "LOESCHE_SCHRIFT",
                "DELETE", "DEL", "ERASE"
                Schrifft_löschn(Hauptbefehl, Befehlßawaiterrunnk)

            Case "SDRK", "SCHDOIJERRUNNK", "SIßßTEHMSCHDOIJERRUNNK", "STRG", "STEUERUNG", "SYSTEMSTEUERUNG", "KTRL", "KONTROL", "KONNTROHL", "CTRL", "CONTROL", "CONTROL_PANEL"
                Sißßtehmschdoijerrunnk(Hauptbefehl, Befehlßawaiterrunnk)

            Case "TRENNE_NETTß", "TRENNE_NETTSZ", "TRENNE_NETZ", "TN", "TRENNE", "TRENNENN", "TRENNEN", "TRENNUNNK", "TRENNUNG", "NETTß_TRENNENN", "NETTSZ_TRENNENN", "NETZ_TRENNEN", "NETTßTRENNUNNK", "NETTSZTRENNUNNK", "NETZTRENNUNG", "NT", "FABINNDUNNK_TRENNENN", "FT", "TRENNE_FABINNDUNNK", "TF", "VERBINDUNG_TRENNEN", "VT", "TRENNE_VERBINDUNG", "TV", "FABINNDE_NOI", "NOIFABINNDN", "VERBINDE_NEU", "NEUVERBINDEN",
                "RELEASE", "RENEW"
                Trenne_Nettß(Hauptbefehl, Befehlßawaiterrunnk)

            Case "UMMBENENNE", "UMMBENENNENN", "UB", "UMBENENNE", "UMBENENNEN", "BENENNE_UMM", "BENENNE_UM", "BU",
                "RENAME", "REN"
                Ummbenennenn(Hauptbefehl, Befehlßawaiterrunnk)

            Case "UMMGEHBUNNGßWEAT_APPFRAHGN", "UMMGEHBUNNGßWERT_APPFRAHGN", "UMGEBUNGSWERT_ABFRAGEN", "UMMGEHBUNNGßWEAT", "UMMGEHBUNNGßWERT", "UMGEBUNGSWERT", "WEAT", "WERT",
                "GETT", "GET"
                ' Ummgehbunngßwert_appfrahgn gets main command, extension and a fixed True.
                Ummgehbunngßwert_appfrahgn(Hauptbefehl, Befehlßawaiterrunnk, True)

            ' The handler line below this list belongs to the same Case; info, greeting and
            ' version aliases all go to Ühba with the extension.
            Case "ÜHBA", "ÜBA", "ÜBER", "UEBA", "UEHBA", "UEBER",
                "BEGRÜẞUNG", "BEGRÜSZUNG", "BEGRÜßUNG", "BEGRÜSSUNG", "GRUẞ", "GRUSZ", "GRUß", "GRUSS",
                "INFO", "VERSION", "VER"
                Ühba(Hauptbefehl, Befehlßawaiterrunnk)

            ' Conversion aliases go to Ühbasettße with the extension, on the line below.
            Case "ÜHBASETTßE", "ÜHBAßß", "ÜBERSETZE", "ÜBERS", "ÜHBAS_UTF8", "ÜHBASETTßE_AUß_16A_UTF8", "ÜBERS_UTF8", "ÜBERSETZE_AUS_16ER_UTF8", "KONNF_UTF8", "KONNWERTIHRE_AUß_16A_UTF8", "KONV_UTF8", "KONVERTIERE_AUS_16ER_UTF8"
                Ühbasettße(Hauptbefehl, Befehlßawaiterrunnk)

            Case "WALLTE", "WALLTA", "DAHTNWALLTA", "DATAIWALLTA", "DW", "WALTER", "VERWALTER", "DATEIVERWALTER", "DATENVERWALTER", "EKKßPLORRA", "EKKSZPLORRA", "EXPLORER",
                "WINDOWS_EXPLORER", "WINDOWS-EXPLORER", "WE"
                ' Like Hohle and Schdahte_Schraiba, Schdahte_Wallte gets the token array first.
                Schdahte_Wallte(Befehlßaufzählunnk, Hauptbefehl, Befehlßawaiterrunnk)

            Case "WEHK_ANNZAIGN", "WEG_ANZEIGEN", "WA", "WEHK", "WEG", "W", "WEHK_ZAIGN", "WEG_ZEIGEN", "WZ", "ZAIGE_WEHK", "ZEIGE_WEG", "ZW", "PWD"
                Wehk_annzaign(Hauptbefehl, Befehlßawaiterrunnk, True)

            Case "WEHK_ÄNNDANN", "WEG_ÄNDERN", "WÄ", "WEHK_WEGGẞLN", "WEHK_WEHGßLN", "WEHK_WEGGSZLN", "WEG_WECHSELN", "WW"
                Weg_ändern(Hauptbefehl, Befehlßawaiterrunnk)

            Case "WEHK_ZUJE_ANNWENNDUNNK", "WEG_ZUR_ANWENDUNG", "ANNWENNDUNNGẞWEHK", "ANNWENNDUNNGSZWEHK", "ANWENDUNGSWEG", "APPPATH"
                ' Reached through Befehl rather than called directly, and given a True flag, the
                ' main command and the whole joined line instead of the extension.
                Befehl.Wehk_zuje_Annwenndunnk(True, Hauptbefehl, Befehlßzaile)

            Case "WEJA_BINN_ICH", "WEJABINNICH", "WBI", "WER_BIN_ICH", "WERBINICH", "WHOAMI"
                Weja_binn_ich(Hauptbefehl, True)

            Case "WL", "WAITALAITUNNK", "WEITERLEITUNG", "ASCHDELLE_WAITALAITUNNK", "ERSTELLE_WEITERLEITUNG", "OWL", "ORDNAWAITALAITUNNK", "ORDNERWEITERLEITUNG", "HFO", "ASCHDELLEHFO", "ASCHDELLE_HFO", "ASCHDELLE_HAHTN_FAWAIß_AUF_ORDNA", "ASCHDELLE_HAHTN_FAWAISZ_AUF_ORDNA", "HVO", "ERSTELLEHVO", "ERSTELLE_HVO", "ERSTELLE_HARTEN_VERWEIS_AUF_ORDNER", "ORDNAFEABINNDUNNK", "OF", "ORDNERVERBINDUNG", "OV", "FEABINNDUNNK", "VERBINDUNG", "LINKD", "JUNCTION", "JUNKTION"
                Waitalaitunnk(Hauptbefehl, Befehlßawaiterrunnk)

            Case "WLA", "WLAZ", "WLZ", "WAITALAITUNNK_ANNZAIGN", "WEITERLEITUNG_ANZEIGEN", "OWA", "OWLA", "OWLAZ", "ORDNAWAITALAITUNNK_ANNZAIGN", "ORDNERWEITERLEITUNG_ANZEIGEN", "ORDNAWAITALAITUNNGN_ZAIGN", "ORDNERWEITERLEITUNGEN_ANZEIGEN", "OWZ", "ORDNAWAITALAITUNNK_ZAIGN", "ORDNERWEITERLEITUNG_ZEIGEN", "ORDNERWEITERLEITUNGEN_ZEIGEN", "OVA", "OVAZ", "ORDNERVERBINDUNG_ANZEIGEN", "ORDNERVERBINDUNGEN_ANZEIGEN", "OVZ", "ORDNERVERBINDUNG_ZEIGEN", "ORDNERVERBINDUNGEN_ZEIGEN"
                Waitalaitunnk_annzaign(Hauptbefehl, Befehlßawaiterrunnk)

            Case "WLL", "WAITALAITUNNK_LÖSCHN", "WEITERLEITUNG_LÖSCHEN", "ORDNAWAITALAITUNNK_LÖSCHN", "ORDNERWEITERLEITUNG_LÖSCHEN", "OWLL", "ORDNAFEABINNDUNNK_LÖSCHN", "OFL", "ORDNERVERBINDUNG_LÖSCHEN", "OVL"
                Waitalaitunnk_löschn(Hauptbefehl, Befehlßawaiterrunnk)

            Case "WOH_BINN_ICH", "WOHBINNICH", "WOBI", "WO_BIN_ICH", "WOBINICH"
                Woh_binn_ich(Hauptbefehl, True)

            Case "ZZ", "ZUFALL", "ZUFALLßZAHL", "ZUFALLSZZAHL", "ZUFALLSZAHL",
                 "RANDOM", "RND"
                ' Reached through Zufall, with main command and extension as most handlers get
                ' them.
                Zufall.Zufallßzahl(Hauptbefehl, Befehlßawaiterrunnk)

            ' Any main command not held in a list above lands here, including spellings that
            ' differ from the listed aliases.
            Case Else
                ' With Annwenndunnk.Prühfunnk set, Unnfertigga_Befehl first gets a text naming the
                ' main command and Prozedürname; for main command XYZ it is "Hauptbefehl: XYZ;
                ' inn: Mellda.Befehlßaußwahl". The fallback below runs whether or not this report
                ' is made.
                If Annwenndunnk.Prühfunnk Then
                    Unnfertigga_Befehl("Hauptbefehl: " & Hauptbefehl & "; inn: " & Prozedürname, False)
                End If

                ' Ißß_Dattai tests Hauptbefehl alone, so only the first part of the input is
                ' checked as a file name, and the extension is not handed to
                ' Schdahte_Annwenndunnk.
                If Ißß_Dattai(Hauptbefehl) Then
                    Schdahte_Annwenndunnk(Hauptbefehl, "gewöhnlich") ' Open file with default program
                Else
                    ' Otherwise the joined line, not just the main command, goes to
                    ' Cmd_Appahbaitunnk, with ProcessPriorityClass.Normal from System.Diagnostics
                    ' as the priority.
                    Cmd_Appahbaitunnk(Befehlßzaile, True, ProcessPriorityClass.Normal)
                End If
        End Select

    End Sub

End Module

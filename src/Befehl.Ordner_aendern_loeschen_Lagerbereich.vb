' Dispatches folder and drive commands: it validates the command name, prints help, deletes
' folders through cmd's RMDIR, runs CHKDSK, and hands the remaining work to Wehk_änndann,
' Wehk_annzaign and Ummbenennenn. Each main handler first matches Hauptbefehl against a fixed set
' of names, each accepted only when its language checks pass. If no name matches, it reports the
' name through Nich_unntaschdüttßta_Befehl and stops. Ordner_ändern, Ordner_löschen, Lösche_Ordna,
' Lösche_Ordner and Ordner_umbenennen forward their ByRef arguments unchanged, so each spelling of
' a command goes through the same checks as its main handler.
Partial Public Module Befehl

#Region "Ordna/Ordna-Löschn"
  '###################################################################################################################################################################################################################

  '============================================================================================
  '= Befehlsannahme: ORDNA_ÄNNDANN, ORDNA_AENNDANN, OÄ, OAE, OW, WO, CHDIR, CD (zwischen Verb =
  '= und Substantiv: Kann sich der Strich im Parameter auch befinden und zur Auswertung kommen! =
  '============================================================================================
  Friend Sub Ordna_änndann(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
    ' Holds this routine's qualified name so that Nich_unntaschdüttßte_Schbrahcke can say where no
    ' output language matched.
    Dim Dozuh_gehördnd_Funkzioh_Noma As String = "Befehl.Ordna_änndann"
    '---------------------------------------------------------------------

    '_______________________________________________________________________________________________________________
    ' Ordna_änndann/Ordna_wekkßln
    If ((Hauptbefehl = "ORDNA_ÄNNDANN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "ORDNA_AENNDANN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or _
        (Hauptbefehl = "ORDNA_ÄNDAN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "ORDNA_AENDAN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or _
        (Hauptbefehl = "ORDNER_ÄNDERN" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "ORDNER_AENDERN" And Unterstützte_Sprache("Deutsch")) Or _
        (Hauptbefehl = "OÄ" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or (Hauptbefehl = "OAE" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")))) Or _
       ((Hauptbefehl = "ORDNA_WEGßLN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "ORDNA_WEGSZLN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or _
        (Hauptbefehl = "ORDNER_WECHSELN" And Unterstützte_Sprache("Deutsch")) Or _
        (Hauptbefehl = "OW" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")))) Or _
       ((Hauptbefehl = "WEGßLE_IN_ORDNA" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "WECHSLE_IN_ORDNER" And Unterstützte_Sprache("Deutsch")) Or _
        (Hauptbefehl = "WIO" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")))) Or _
       ((Hauptbefehl = "WEGßLE_ORDNA" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "WECHSLE_ORDNER" And Unterstützte_Sprache("Deutsch")) Or _
        (Hauptbefehl = "WO" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")))) Or _
       ((Hauptbefehl = "CHDIR" And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or _
        (Hauptbefehl = "CD" And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch"))) _
       Then

    Else
      ' Reached when no name/language pair above matched. VB's Or and And do not short-circuit, so
      ' every language check in the condition ran before this point.
      Call Nich_unntaschdüttßta_Befehl(Hauptbefehl)
      ' Leaving here means no help text is printed and neither Wehk_annzaign nor Wehk_änndann is
      ' called for a rejected name.
      Exit Sub
    End If 'sch-Ordna_änndann/Ordna_wekkßln        '15.01.2013-ganz-oh-Anfang
    '====================================================================================================

    '====================================================================================================
    ' Info-Auuhsgabe: Ordna_änndann
    If ((Befehlßawaiterrunnk = "" And Hauptbefehl <> "CHDIR" And Hauptbefehl <> "CD" Or Befehlßawaiterrunnk = "/?") Or (Befehlßawaiterrunnk.ToUpper = "/H" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch"))) Or _
        (Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unterstützte_Sprache("Deutsch")) _
        ) Then                                             'Doitsch/Orraächdisch, Deutsch, Ännglisch

      '-------------
      If Befoazukte_Schbrahcke("Doitsch") Then
        ' Help is shown for an empty argument with any accepted name except CHDIR and CD, or for
        ' "/?", "/H", "/HILLFE" or "/HILFE". And binds tighter than Or, so the leading test reads
        ' (empty and not CHDIR and not CD) or "/?". Which line appears depends on the preferred
        ' language.
        AußgahbeZaile("OW, WO" & vbTab & "Soll dehn Ordna wekkßln (sihe auck WW-Befehl).", True)
      ElseIf Bevorzugte_Sprache("Deutsch") And Not Unntaschdüttßte_Schbrahcke("Ännglisch") Then
        ' Used for the Deutsch preference only when Ännglisch is not supported. The next branch
        ' covers the case where it is, and then the text points to CD instead of the WW command.
        AusgabeZeile("OW, WO" & vbTab & "Soll den Ordner wechseln (siehe auch WW-Befehl).", True)
      ElseIf (Bevorzugte_Sprache("Deutsch") And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Englisch"))) Then
        ' The test here accepts either "Ännglisch" or "Englisch" as the supported-language name.
        AusgabeZeile("OW, WO" & vbTab & "Soll den Ordner wechseln (siehe auch DOS-/Unix-Befehl ‚CD‘).", True)
      Else '_________________________________________________________________ ## Int_Err/Orraächdisch und Deutsch ##
        ' No preferred language matched, so nothing is printed except the blank line that follows
        ' the If block.
        Call Nich_unntaschdüttßte_Schbrahcke(Dozuh_gehördnd_Funkzioh_Noma) '12.01.2014
      End If
      '-------------
      AußgahbeZaile("", True)                                              '06.08.2013

    ElseIf (Befehlßawaiterrunnk.ToUpper = "/HELLP" And (Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or Befehlßawaiterrunnk.ToUpper = "/HELP" And Unntaschdüttßte_Schbrahcke("Ännglisch")) Then

      ' "/HELP" and "/HELLP" show cmd's own CHDIR help. The text is taken back from
      ' Cmd_Appahbaitunnk_mitt_Rükkgahbeweat and printed, not left in a console window.
      AußgahbeZaile(Cmd_Appahbaitunnk_mitt_Rükkgahbeweat("CHDIR /?", False, ProcessPriorityClass.Normal), True)
      ' Adds a blank line after the captured help, matching the built-in help branch above.
      AußgahbeZaile("", True)                                              '06.08.2013

      '_______________________________________________________________________________________________________________
      ' Ordna_wekkßln: (Zoykßln)/ok.
    ElseIf (Befehlßawaiterrunnk = "" And (Hauptbefehl = "CHDIR" Or Hauptbefehl = "CD") And _
            (Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) _
          ) Then

      ' CHDIR or CD with no argument lands here. The gate already required both language checks
      ' for these two names, so this branch catches exactly that case, and the empty string is
      ' passed on.
      Call Wehk_annzaign("WEHK_ANNZAIGN", Befehlßawaiterrunnk, True)

    Else '________________________________________________________________ ## OW oder WO +/…  ##
      ' Any other argument goes to Wehk_änndann. An empty argument with OW, WO or the other
      ' non-CHDIR names never arrives here, because the first help test takes it.
      Call Wehk_änndann("WEHK_ÄNNDANN", Befehlßawaiterrunnk)
    End If 'sch-Int_Err/Orraächdisch       '19.01.2013
  End Sub 'sch-Sub: Ordna_änndann          '14.01.2013

  '##############################################################################################
  Friend Sub Ordner_ändern(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
    ' Entry point for the standard spelling. Both ByRef arguments are passed through, so changes
    ' the callee makes to them reach this caller.
    Call Ordna_änndann(Hauptbefehl, Befehlserweiterung)
  End Sub 'se-Sub: Ordner_ändern           '14.01.2013

#Region "Ordna-Löschn"
  '############################################################################################################################################################################################################################

  '============================================================================================================================================
  '= Befehlsannahme: ORDNA_LÖSCHN, ORDNA_LOESCHN, ORDNER_LÖSCHEN, ORDNER_LOESCHEN, OL, LÖSCHE_ORDNA, LÖSCHE_ORDNER, LO, RMDIR (zwischen =
  '= Verb und Substantiv: Kann sich der Strich im Parameter auch befinden und zur Auswertung kommen!                                   =
  '============================================================================================================================================
  Friend Sub Ordna_löschn(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "", Optional ByRef Ordna_ühbagehbm As Boolean = False)
    ' Becomes True only when the target folder is accepted. Only then are the confirmation and the
    ' RMDIR call reached.
    Dim Ordna_foahanndn As Boolean
    Dim Ordna As String
    ' Passed to Unnfertigga_Befehl when the check mode is on and no argument was given.
    Dim Dozuh_gehördnd_Funkzioh_Noma As String = "Befehl.Ordna_löschn"
    ' Starts empty. Each non-help path assigns it before it is used in the RMDIR call or the
    ' not-found message.
    Ordna = ""                                           '13.08.2013
    '--------------------------------------------------------------------------------------------

    '_____________________________________________________________________________________________________________________________________________________________
    ' Info-Auuhsgabe: Ordna_löschn
    If Annwenndunnk.Prühfunnk Then '13.08.2013
      ' The check mode only reports the command through Unnfertigga_Befehl. It does not return, so
      ' name checking and deletion still run afterwards.
      If (Befehlßawaiterrunnk = "") Then
        Call Unnfertigga_Befehl(Dozuh_gehördnd_Funkzioh_Noma, True)
      Else
        ' With an argument, the full command line, e.g. "OL Alt", is reported instead of the
        ' routine name.
        Call Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk, True)
      End If 'sch-Befehlserweiterung       '13.08.2013
    End If 'sch-Prüfunk                    '13.08.2013

    '_________________________________________________________________________________________________________________________________________________
    '
    ' Ordna_löschn
    '
    ' ## Ornda-Löuschn-Funkzioh ##
    If ((Hauptbefehl = "ORDNA_LÖSCHN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "ORDNA_LOESCHN" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or _
       (Hauptbefehl = "ORDNER_LÖSCHEN" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or (Hauptbefehl = "ORDNER_LOESCHEN" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or _
       (Hauptbefehl = "OL" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")))) Or _
       ((Hauptbefehl = "LÖSCHE_ORDNA" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "LOESCHE_ORDNA" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or _
       (Hauptbefehl = "LÖSCHE_ORDNER" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or (Hauptbefehl = "LOESCHE_ORDNER" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Or _
       (Hauptbefehl = "LO" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")))) Or _
       ((Hauptbefehl = "RMDIR" And Unntaschdüttßte_Schbrahcke("Römisch") And Unntaschdüttßte_Schbrahcke("Englisch")) Or (Hauptbefehl = "RD" And Unntaschdüttßte_Schbrahcke("Römisch") And Unntaschdüttßte_Schbrahcke("Englisch"))) _
       Then

    Else '_______________________________________________________________ ## Int_Err (Orraächdisch) ##
      ' RMDIR and RD are accepted only when both the "Römisch" and "Englisch" checks pass. Every
      ' other name needs "Doitsch" or "Deutsch".
      Call Nich_unntaschdüttßta_Befehl(Hauptbefehl)
      Exit Sub
    End If 'sch-Ordna_löschn             '12.01.2014

    '_______________________________________________________________________________________________________________________________________
    ' Befehlsausführung: RMDIR
    '
    If (Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk = "/?") Then
      ' An empty argument or "/?" prints cmd's RMDIR help, and no folder is touched.
      AußgahbeZaile(Cmd_Appahbaitunnk_mitt_Rükkgahbeweat("RMDIR /?", False, ProcessPriorityClass.Normal), True)

    Else '_________________________________________________________________ ## Befehlserweiderunnk da ##
      '_____________________________________________________________________________________________________________________________________
      ' Befehlserweiderunnk (Üähwagehbm)
      Ordna_foahanndn = False
      ' Ordna_ühbagehbm makes the argument count as an existing folder without an Ißß_Ordna check.
      ' The wrappers in this module never pass it, so for them it stays False.
      If Ordna_ühbagehbm Then
        Ordna = Befehlßawaiterrunnk
        Ordna_foahanndn = True

        '_________________________________________________________________________________________________________________
        ' Befehlserweiderunnk (nich Üähwagehbm) &_Schüleß davonn ihn Pahth
      ElseIf (Ennthällt(Befehlßawaiterrunnk, "\") Or Ennthällt(Befehlßawaiterrunnk, "/")) Then
        Ordna = Befehlßawaiterrunnk
        ' If Ißß_Ordna rejects the path, Ordna still holds it, so the not-found message can name
        ' it.
        If Ißß_Ordna(Ordna) Then Ordna_foahanndn = True

        '_________________________________________________________________________________________________________________
        ' Befehlserweiderunnk (nich Üähwagehbm) &_Schüleß Ahbhaite_a_Wehka
      Else
        ' A bare name is appended to Annwenndunnk.Wehk_zuje_Ahbait with no separator added. The
        ' result names a subfolder only if Wehk_zuje_Ahbait already ends in one.
        Ordna = Annwenndunnk.Wehk_zuje_Ahbait & Befehlßawaiterrunnk
        If Ißß_Ordna(Ordna) Then Ordna_foahanndn = True

      End If 'sch-Befehlserweiderunnk da:Ahbhaite_a_Wehka
      '
      ' Ordna existierd
      '
      If Ordna_foahanndn Then
        ' Löschrükkfrahge must return True before anything is deleted. It is the only
        ' confirmation, because the RMDIR call below suppresses cmd's own prompt.
        If Löschrükkfrahge(Ordna, "Ordna") Then
          ' /S removes the whole tree with its files, and /Q skips cmd's prompt. Quotes inside
          ' Ordna are stripped and the path is wrapped in one pair, so a folder such as C:\Mein
          ' Ordner arrives as a single quoted argument. RMDIR's output is printed.
          AußgahbeZaile(Cmd_Appahbaitunnk_mitt_Rükkgahbeweat("RMDIR /S /Q """ & Ordna.Replace("""", "") & """", False, ProcessPriorityClass.Normal), True)
        End If
      Else '_________________________________________________________________________________________________________________
        ' Ordner existiert nicht 

        If Befoazukte_Schbrahcke("Doitsch") Then
          ' The not-found message exists only for the two preferred-language cases here. With any
          ' other preference, only the blank line below appears.
          AußgahbeZaile("Dea Ordna """ & Ordna & """ konnte nicht gefunndn weadn.", True)
        ElseIf Bevorzugte_Sprache("Deutsch") Then
          ' Ordna already includes the Wehk_zuje_Ahbait prefix when the argument had no slash, so
          ' the message shows the full path that was tried.
          AusgabeZeile("Der Ordner """ & Ordna & """ konnte nicht gefunden werden.", True)
        End If

        ' Printed whether or not a language branch above produced a message.
        AußgahbeZaile("", True)
      End If 'sch-Ordna existierd          '08.09.2014
    End If 'sch-Befehlserweiterung         '08.09.2014-z.Befw
  End Sub 'se-Sub: Ordna_löschn

  '##############################################################################################################################################################################################################

  '===========================================================
  '= Befehlsannahme: ORDNER_LÖSCHEN, ORDNER_LOESCHEN, OL     =
  '= (zwischen Verb und Substantiv)                          =
  '===========================================================
  Friend Sub Ordner_löschen(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
    ' Forwards to Ordna_löschn without Ordna_ühbagehbm, so the target is always checked with
    ' Ißß_Ordna.
    Call Ordna_löschn(Hauptbefehl, Befehlserweiterung)
  End Sub 'se-Sub: Ordner_löschen          '14.08.2013

  '#####################################################################################

  '=============================================================================
  '= Befehlsannahme: LÖSCHE_ORDNA, LOESCHE_ORDNA und LÖSCHE_ORDNER,           =
  '= LOESCHE_ORDNER, Lösche_Ordna, loesche_ordna, lösche_ordner, loesche_ordner =
  '= (zwischen Verb und Substantiv)                                            =
  '=============================================================================
  Friend Sub Lösche_Ordna(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
    ' Same forwarding as Ordner_löschen: the command name decides acceptance inside Ordna_löschn.
    Call Ordna_löschn(Hauptbefehl, Befehlßawaiterrunnk)
  End Sub 'se-Sub: Lösche_Ordna            '14.08.2013

  '#####################################################################
  Friend Sub Lösche_Ordner(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
    ' Standard-spelling counterpart of Lösche_Ordna, also checked by the name gate in
    ' Ordna_löschn.
    Call Ordna_löschn(Hauptbefehl, Befehlserweiterung)
  End Sub 'se-Sub: Lösche_Ordner           '14.08.2013

#End Region

#Region "Ordna-Ummbenennenn"
  '#####################################################################

  Friend Sub Ordna_ummbenennenn(Optional ByRef Hauptbefehl As String = "", Optional ByRef Befehlßawaiterrunnk As String = "")
    ' The incoming Hauptbefehl is ignored, and Ummbenennenn always receives "UMMBENENNENN". Every
    ' caller therefore ends in the same rename path, whatever name was typed.
    Call Ummbenennenn("UMMBENENNENN", Befehlßawaiterrunnk)
  End Sub 'se-Sub: Ordna_ummbenennenn

  '#####################################################################
  Friend Sub Ordner_umbenennen(Optional ByRef Hauptbefehl As String = "", Optional ByRef Befehlserweiterung As String = "")
    ' Forwards both arguments, but Ordna_ummbenennenn uses only the second one.
    Call Ordna_ummbenennenn(Hauptbefehl, Befehlserweiterung)
  End Sub 'se-Sub: Ordner_umbenennen

#End Region

#End Region

#Region "CheckDisk"
  '##############################################################################################################################################################################################################

  '================================================================
  '= Befehlsannahme: CHKDISK, PRÜFE_LAGERBEREICH, PRÜFE_LB,        =
  '= PRÜHFE_LAHGABERAICH, CHKDSK (zwischen Verb und Substantiv)   =
  '================================================================
  Friend Sub Prühfe_Lahgaberaich(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
    '---------------------------------------------------------------------------------------------------

    '________________________________________________________________________________________________________________________________________________________
    ' Prühfe_Lahgaberaich
    If ((Hauptbefehl = "PRÜHFE_LAHGABERAICH" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "PRÜHFE_LB" And Unntaschdüttßte_Schbrahcke("Doitsch")) Or _
        (Hauptbefehl = "PRÜFE_LAGERBEREICH" And Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "PRÜFE_LB" And Unterstützte_Sprache("Deutsch")) Or _
        (Hauptbefehl = "CHKDSK" And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or (Hauptbefehl = "CHKDISK" And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or (Hauptbefehl = "CHECKDISK" And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or _
        (Hauptbefehl = "CHECK_DISK" And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or _
        (Hauptbefehl = "FS_CHECK" And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or (Hauptbefehl = "FSCK" And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or (Hauptbefehl = "SCANDISK" And Unntaschdüttßte_Schbrahcke("Ännglisch"))) Then

      '_____________________________________________________________________________________________________________________________________________________
      ' Info-Auuhsgabe: Prühfe_Lahgaberaich
      If (Befehlßawaiterrunnk = "" Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/?") Or (Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HILLFE") And Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HILFE") And Unterstützte_Sprache("Deutsch")) Or _
          (Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HELLP") And (Unntaschdüttßte_Schbrahcke("Doitsch") And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch"))) Or (Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HELP") And (Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch"))) Or _
          (Ennthällt(Befehlßawaiterrunnk.ToUpper, "/H") And (Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")))) Then
        ' Help matching uses Ennthällt on the upper-cased argument, so a help switch anywhere in
        ' the text counts. An empty argument also shows CHKDSK's help, which runs through
        ' Cmd_Appahbaitunnk rather than being captured and printed.
        Cmd_Appahbaitunnk("CHKDSK /?", True, ProcessPriorityClass.Normal)

        '_______________________________________________________________________________________________________________________________________
        ' Befehlsausführung: CHKDSK …/LB/…
      ElseIf (Ennthällt(Befehlßawaiterrunnk.ToUpper, "/LB") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) Then
        ' Reached only when "/LB" appears and "Doitsch" or "Deutsch" is supported. An argument
        ' that matches neither this nor a help switch falls into the empty Else and produces no
        ' output.
        Dim Endzaichn, Laufweak As String

        ' The argument contains "/LB", so it has at least three characters and both Substring
        ' calls stay in range. Endzaichn is the last character and Laufweak the last two. For
        ' "/LB C:", Endzaichn is ":" and Laufweak is "C:".
        Endzaichn = Befehlßawaiterrunnk.Substring(Befehlßawaiterrunnk.Length - 1, 1)
        Laufweak = Befehlßawaiterrunnk.Substring(Befehlßawaiterrunnk.Length - 2, 2)

        ' CHKDSK runs only when the argument ends in ":". Something like "/LB C:\Daten" therefore
        ' does nothing and prints no message.
        If Endzaichn = ":" Then
          ' The last two characters become the drive. /F makes CHKDSK fix errors it finds, and /V
          ' makes it list more detail while checking.
          Cmd_Appahbaitunnk("CHKDSK " & Laufweak & " /F /V", True, ProcessPriorityClass.Normal)
        End If
      Else '_________________________________________________________________________________________________________________________________________________

      End If 'sch-Info/Prühfe/Ording_siahkoh       '10.09.2013
    Else '_____________________________________________________________________
      ' Int_Err
      Call Nich_unntaschdüttßta_Befehl(Hauptbefehl)
      ' Unknown names are only reported. No CHKDSK command is started for them.
      Exit Sub
    End If 'sch-Prühfe/Ording_siahkoh        '10.09.2013-ganz-Ende
  End Sub 'se-Sub: Prühfe_Lahgaberaich     '11.02.2013

#End Region

End Module

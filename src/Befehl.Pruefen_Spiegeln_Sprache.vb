' Handles three commands: test mode, mirroring a directory tree with ROBOCOPY, and the preferred
' language. Each also has a standard-German entry point that only forwards its arguments. Each
' handler first checks the main command against the spellings it accepts, tied to which languages
' are supported. An unknown name is reported through Mellda and the handler returns. Otherwise it
' shows help for a help switch or acts on the extension. The shared state is
' Annwenndunnk.Prühfunnk, which is read here and switched through Hellfa, and
' Annwenndunnk.Schbrahckn, whose first entry picks the language of the output.
Partial Public Module Befehl

#Region "Proozezoablaafsbefehle"
    ''' <summary>
    ''' Handles the test-mode command. The extension is either a help switch, a /LB drive check or
    ''' an on/off word, and with no word at all it toggles test mode. Both parameters are ByRef, but
    ''' neither is assigned here.
    ''' </summary>
    Friend Sub Prühfm(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        ' Paramtäa is the extension passed through Kürzn with a space and "Beginn und Ende". Only
        ' Paramtäa is used for the on/off word, while the switch checks below search the raw
        ' extension.
        Dim Paramtäa As String = Hellfa.Kürzn(Befehlßawaiterrunnk, " ",
                    "Beginn und Ende")

        ' Each accepted spelling is tied to a language: the dialect forms count only while Doitsch
        ' is supported, and the standard forms only while Deutsch is. The empty Then branch means
        ' a match falls through to the work below.
        If (Hauptbefehl = "PRÜHFM" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "PRÜFM" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "PRÜHFN" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "PRÜFN" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "PRÜHF" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "PRÜHFE" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "PRÜHFUNNK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "PRÜFEN" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
           (Hauptbefehl = "PRÜFE" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
           (Hauptbefehl = "PRÜF" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
           (Hauptbefehl = "PRÜFUNG" And Hellfa.Unterstützte_Sprache("Deutsch")) Then
        Else
            ' Any other name, or a right name in an unsupported language, is reported and ends the
            ' call before any switch is read.
            Mellda.Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' In VB, And binds tighter than Or, so "/?" opens the help in any language while the other
        ' switches need their language. Help is tested before /LB, so an extension that satisfies
        ' both shows the help.
        If Hellfa.Ennthällt(Befehlßawaiterrunnk, "/?") Or
           Hellfa.Ennthällt(Befehlßawaiterrunnk.ToUpper, "/H") And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unterstützte_Sprache("Deutsch")) Or
           Hellfa.Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HILLFE") And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or
           Hellfa.Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HILFE") And Hellfa.Unterstützte_Sprache("Deutsch") Then
            ' The dialect text wins when Doitsch is preferred. If neither German form is
            ' preferred, no help text is printed, only the blank line after the block.
            If Hellfa.Befoazukte_Schbrahcke("Doitsch") Then
                Hellfa.AußgahbeZaile("Schalltett dihse Annwenndunnk inn dehn Prühfzuschdannt unnt meja.", True)
                Hellfa.AußgahbeZaile(" Baischbihl, umm inn dehn Prühfzuschdannt unnt zurükk zu schalltn: prühf", True)
                Hellfa.AußgahbeZaile(" Baischbihl, umm sicha in den Prüfzustand zu schalten:             Prühfunnk ain", True)
                Hellfa.AußgahbeZaile(" Baischbihl, umm sicha dehn Prühfzuschtannt zu beenndn:            Prühfunnk auß", True)
                Hellfa.AußgahbeZaile("", True)
                Hellfa.AußgahbeZaile("Zudehm kann mitt /LB ain Lahgaberaich geprühft (unnt ggf. berichticht) weadn.", True)
                Hellfa.AußgahbeZaile(" Baischbihl, umm dehn Lahgaberaich ""C:"" zu prühfn: prühfe /LB C:", True)
                Hellfa.AußgahbeZaile("", True)
            Else If Hellfa.Bevorzugte_Sprache("Deutsch") Then
                Hellfa.AusgabeZeile("Schaltet diese Anwendung in den Prüfzustand und mehr.", True)
                Hellfa.AusgabeZeile(" Beispiel, um in den Prüfzustand und zurück zu schalten: Prüfung", True)
                Hellfa.AusgabeZeile(" Beispiel, um sicher in den Prüfzustand zu schalten:     Prüfung ein", True)
                Hellfa.AusgabeZeile(" Beispiel, um sicher den Prüfzustand zu beenden:         Prüfung aus", True)
                Hellfa.AusgabeZeile("", True)
                Hellfa.AusgabeZeile("Zudem kann mit /LB ein Lagerbereich geprüft (und ggf. berichtigt) werden.", True)
                Hellfa.AusgabeZeile(" Beispiel, um den Lagerbereich ""C:"" zu prüfen: prüfe /LB C:", True)
                Hellfa.AusgabeZeile("", True)
            End If
            ' This blank line is written whatever the preferred language. When a German text was
            ' printed, the help therefore ends with two blank lines.
            Hellfa.AußgahbeZaile("", True)
        Else If Hellfa.Ennthällt(Befehlßawaiterrunnk.ToUpper, "/LB") And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unterstützte_Sprache("Deutsch")) Then
            ' The extension is passed on uppercased with its /LB, which the drive check looks for,
            ' for example "/lb c:" becomes "/LB C:".
            Prühfe_Lahgaberaich("PRÜHFE_LAHGABERAICH", Befehlßawaiterrunnk.ToUpper)
        Else

            ' An empty argument toggles test mode. After the toggle, Paramtäa is still empty, so
            ' neither of the checks below can switch it a second time.
            If Paramtäa = "" Then
                ' Annwenndunnk.Prühfunnk only holds the current state; the switch itself goes
                ' through Hellfa's Prühfunnk_ann and Prühfunnk_auß rather than setting the flag
                ' here.
                If Annwenndunnk.Prühfunnk Then
                    Hellfa.Prühfunnk_auß()
                Else
                    Hellfa.Prühfunnk_ann()
                End If
            End If
            ' ToUpper makes the word case-insensitive, so "Ein" matches "EIN". Prühfunnk_ann is
            ' called without checking the current state, so unlike the empty case, "ein" can never
            ' switch test mode off.
            If (Paramtäa.ToUpper = "ANN" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
               (Paramtäa.ToUpper = "AN" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
               (Paramtäa.ToUpper = "ANNSCHALLTN" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
               (Paramtäa.ToUpper = "ANSCHALTEN" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
               (Paramtäa.ToUpper = "AIN" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
               (Paramtäa.ToUpper = "EIN" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
               (Paramtäa.ToUpper = "AINSCHALTEN" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
               (Paramtäa.ToUpper = "EINSCHALTEN" And Hellfa.Unterstützte_Sprache("Deutsch")) Then
                Hellfa.Prühfunnk_ann()
            End If
            ' Several spellings of the dialect off word are accepted (with ẞ, ß or SZ), plus the
            ' AB forms. A non-empty word that matches neither list changes nothing and reports
            ' nothing.
            If (Paramtäa.ToUpper = "AUẞ" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
                    (Paramtäa.ToUpper = "AUß" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
                    (Paramtäa.ToUpper = "AUSZ" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
                    (Paramtäa.ToUpper = "AUS" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
                    (Paramtäa.ToUpper = "AUẞSCHALLTN" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
                    (Paramtäa.ToUpper = "AUSZSCHALLTN" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
                    (Paramtäa.ToUpper = "AUßSCHALLTN" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
                    (Paramtäa.ToUpper = "AUSSCHALTEN" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
                    (Paramtäa.ToUpper = "ABB" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
                    (Paramtäa.ToUpper = "AB" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
                    (Paramtäa.ToUpper = "ABBSCHALLTN" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
                    (Paramtäa.ToUpper = "ABSCHALTEN" And Hellfa.Unterstützte_Sprache("Deutsch")) Then
                Hellfa.Prühfunnk_auß()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Standard-German entry point; it forwards both references unchanged to Prühfm, which does all
    ''' the checking.
    ''' </summary>
    Friend Sub Prüfen(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Prühfm(Hauptbefehl, Befehlserweiterung)
    End Sub

    ''' <summary>
    ''' Mirrors a directory tree by running ROBOCOPY with /MIR through Cmd_Appahbaitunnk. With no
    ''' extension or a help switch, it shows ROBOCOPY's own help instead.
    ''' </summary>
    Friend Sub Schbihgle(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")

        ' In test mode the command is reported as unfinished before the name check runs, so even a
        ' rejected name gets this report.
        If Annwenndunnk.Prühfunnk Then
            ' With no extension the procedure name is reported, otherwise the full command line,
            ' e.g. "SPIEGLE C:\A D:\B".
            If Befehlßawaiterrunnk = "" Then
                Mellda.Unnfertigga_Befehl("Befehl.Schbihgln", True)
            Else
                Mellda.Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk, True)
            End If
        End If

        ' Besides the German forms, MIRROR and MIR are accepted when any of the three English
        ' spellings is supported.
        If (Hauptbefehl = "SCHBIHGLE" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "SPIEGLE" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
           (Hauptbefehl = "SCHBIHGLE_DAHTN" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "SPIEGLE_DATEN" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
           (Hauptbefehl = "SCHBIHGLN" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "SPIEGELN" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
           ((Hauptbefehl = "MIRROR" Or Hauptbefehl = "MIR") And
                (Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Englisch") Or Hellfa.Unntaschdüttßte_Schbrahcke("English"))) Then
        Else
            Mellda.Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' Unlike Prühfm, the switches here must equal the whole extension. An empty extension also
        ' shows help, so ROBOCOPY is never started with only /MIR /ETA. /WINDOWS-HILFE needs both
        ' Deutsch and Englisch to be supported.
        If (Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk = "/?") Or
           (Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Befehlßawaiterrunnk.ToUpper = "/HILFE" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
           (Befehlßawaiterrunnk.ToUpper = "/H" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unterstützte_Sprache("Deutsch"))) Or
           (Befehlßawaiterrunnk.ToUpper = "/WINDOWS-HILFE" And Hellfa.Unterstützte_Sprache("Deutsch") And Hellfa.Unterstützte_Sprache("Englisch")) Then

            ' Runs ROBOCOPY /? at normal process priority.
            Cmd_Appahbaitunnk("ROBOCOPY /?", True, ProcessPriorityClass.Normal)
        Else      ' Parameter befragn
            ' The extension is inserted verbatim, so it must hold the source and target paths and
            ' any extra ROBOCOPY options. /MIR and /ETA are always appended after it; for example,
            ' "C:\A D:\B" gives "ROBOCOPY C:\A D:\B /MIR /ETA".
            Cmd_Appahbaitunnk("ROBOCOPY " & Befehlßawaiterrunnk & " /MIR /ETA", True, ProcessPriorityClass.Normal)
        End If

    End Sub

    ''' <summary>
    ''' Standard-German entry point forwarding to Schbihgle.
    ''' </summary>
    Friend Sub Spiegle(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Schbihgle(Hauptbefehl, Befehlserweiterung)
    End Sub


    ''' <summary>
    ''' Shows or changes the preferred language by reordering Annwenndunnk.Schbrahckn so that the
    ''' chosen language comes first. Both parameters are optional, but with no main command the
    ''' empty name matches no spelling and is rejected.
    ''' </summary>
    Friend Sub Schbrahcke(Optional ByRef Hauptbefehl As String = "",
                         Optional ByRef Befehlßawaiterrunnk As String = "")
        ' Passed to Mellda when this procedure has no message text for the preferred language.
        Const Prozedürname = "Befehl.Schbrahcke"


        ' The English names LANG, LANGUAGE and FAVORITE_LANGUAGE are accepted when any English
        ' spelling is supported.
        If (Hauptbefehl = "SCHBR" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "SCHPR" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "SCHBRAHCKE" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "SCHPRAHCKE" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "SPR" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
           (Hauptbefehl = "SPRACHE" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
           (Hauptbefehl = "BEFOAZUKTE_SCHBRAHCKE" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Hauptbefehl = "BEVORZUGTE_SPRACHE" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
           (Hauptbefehl = "LANG" And (Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Englisch") Or Hellfa.Unntaschdüttßte_Schbrahcke("English"))) Or
           (Hauptbefehl = "LANGUAGE" And (Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Englisch") Or Hellfa.Unntaschdüttßte_Schbrahcke("English"))) Or
           (Hauptbefehl = "FAVORITE_LANGUAGE" And (Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Englisch") Or Hellfa.Unntaschdüttßte_Schbrahcke("English"))) Then
        Else
            Mellda.Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' Here an empty extension does not show help; it falls through to the display branch
        ' below.
        If (Befehlßawaiterrunnk = "/?") Or
           (Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) Or
           (Befehlßawaiterrunnk.ToUpper = "/HILFE" And Hellfa.Unterstützte_Sprache("Deutsch")) Or
           (Befehlßawaiterrunnk.ToUpper = "/H" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unterstützte_Sprache("Deutsch"))) Then

            ' The help text is chosen by the preferred language, not by the command name that was
            ' used. A preference with no text here is reported through Mellda.
            If Hellfa.Befoazukte_Schbrahcke("Doitsch") Then
                Hellfa.AußgahbeZaile("Änndatt dih befoazukte Schbrahcke ohda zaikt sih ann.", True)
                Hellfa.AußgahbeZaile(" Baischbihl: Schbr[ahcke] Doitsch", True)
            Else If Hellfa.Bevorzugte_Sprache("Deutsch") Then
                Hellfa.AusgabeZeile("Ändert die beforzugte Sprache oder zeigt sie an.", True)
                Hellfa.AusgabeZeile(" Beispiel: Spr[ache] Deutsch", True)
            Else If Hellfa.Befoazukte_Schbrahcke("Ännglisch") Or Hellfa.Bevorzugte_Sprache("Englisch") Or Hellfa.Befoazukte_Schbrahcke("English") Then
                Hellfa.AußgahbeZaile("Changed favorite language or displays.", True)
                Hellfa.AußgahbeZaile(" example: lang[uage] English", True)
            Else
                Mellda.Nich_unntaschdüttßte_Schbrahcke(Prozedürname)
            End If
            Hellfa.AußgahbeZaile("", True)
        Else      ' Parameter befragn

            ' With no argument, Schbrahckn(0) is only reported and nothing changes.
            If Befehlßawaiterrunnk = "" Then
                If Hellfa.Befoazukte_Schbrahcke("Doitsch") Then
                    Hellfa.AußgahbeZaile("Dih befoazukte Schbrahcke ißß: " & Annwenndunnk.Schbrahckn(0), True)
                Else If Hellfa.Bevorzugte_Sprache("Deutsch") Then
                    Hellfa.AusgabeZeile("Die bevorzugte Sprache ist: " & Annwenndunnk.Schbrahckn(0), True)
                Else If Hellfa.Befoazukte_Schbrahcke("Ännglisch") Or Hellfa.Befoazukte_Schbrahcke("Englisch") Or Hellfa.Befoazukte_Schbrahcke("English") Then
                    Hellfa.AußgahbeZaile("The favorite language is: " & Annwenndunnk.Schbrahckn(0), True)
                Else
                    Mellda.Nich_unntaschdüttßte_Schbrahcke(Prozedürname)
                End If
                Hellfa.AußgahbeZaile("", True)
            Else

                ' The argument must be a supported language; anything else is reported and the
                ' list stays as it was.
                If Hellfa.Unntaschdüttßte_Schbrahcke(Befehlßawaiterrunnk) Then
                    ' Lettßte_Schdelle and Schdelle are Byte, so the index arithmetic here relies
                    ' on the language list being short enough to fit in a Byte.
                    Dim Lettßte_Schdelle As Byte = Hellfa.Felltlännge(Annwenndunnk.Schbrahckn) - 1
                    Dim Anndre_Schbrahckn(Lettßte_Schdelle) As String

                    ' Schdelle starts at 1 and writes to Schdelle - 1, so Anndre_Schbrahckn is filled
                    ' from 0 and keeps the other languages in their old order. Any slot left over at
                    ' the end stays Nothing.
                    Dim Schdelle As Byte = 1
                    Dim Aine_Schbrahcke As String
                    For Each Aine_Schbrahcke In Annwenndunnk.Schbrahckn
                        ' Every entry equal to the argument is skipped, so the chosen language is
                        ' dropped from its old place and the others keep their relative order.
                        If Befehlßawaiterrunnk <> Aine_Schbrahcke Then
                            Anndre_Schbrahckn(Schdelle - 1) = Aine_Schbrahcke
                            Schdelle += 1
                        End If
                    Next

                    ' If the argument is already first, the call ends with no output and
                    ' Anndre_Schbrahckn is discarded, leaving the list untouched.
                    If Annwenndunnk.Schbrahckn(0) <> Befehlßawaiterrunnk Then
                        Annwenndunnk.Schbrahckn(0) = Befehlßawaiterrunnk
                        ' This check runs after the assignment, so the confirmation is written in
                        ' the newly chosen language; switching to English, for example, prints the
                        ' English line.
                        If Hellfa.Befoazukte_Schbrahcke("Doitsch") Then
                            Hellfa.AußgahbeZaile("Dih befoazukte Schbrahcke wurde ummgeschalltett auf: " & Annwenndunnk.Schbrahckn(0), True)
                        Else If Hellfa.Bevorzugte_Sprache("Deutsch") Then
                            Hellfa.AusgabeZeile("Die bevorzugte Sprache wurde umgeschaltet auf: " & Annwenndunnk.Schbrahckn(0), True)
                        Else If Hellfa.Befoazukte_Schbrahcke("Ännglisch") Or Hellfa.Befoazukte_Schbrahcke("Englisch") Or Hellfa.Befoazukte_Schbrahcke("English") Then
                            Hellfa.AußgahbeZaile("The favorided language is switched to: " & Annwenndunnk.Schbrahckn(0), True)
                        Else
                            ' Reached when the new first entry is supported but has no
                            ' confirmation text here. The call does not end, so the list is still
                            ' reordered below.
                            Mellda.Nich_unntaschdüttßte_Schbrahcke(Prozedürname)
                        End If
                        Hellfa.AußgahbeZaile("", True)
                    Else
                        Exit Sub
                    End If

                    ' The other languages are placed from index 1 on, behind the new preferred
                    ' one. Example: {"Doitsch","Deutsch","English"} with the argument "English"
                    ' gives Anndre_Schbrahckn = {"Doitsch","Deutsch"} (Felltlännge gives the last
                    ' index, so Anndre_Schbrahckn has one slot less than Schbrahckn), and Schbrahckn
                    ' becomes {"English","Doitsch","Deutsch"}.
                    Schdelle = 2
                    Dim Sonnßtige_Schbrahcke As String
                    For Each Sonnßtige_Schbrahcke In Anndre_Schbrahckn
                        ' Schdelle - 1 runs through 1, 2, and so on, overwriting each slot after
                        ' the first with the remembered languages in order.
                        Annwenndunnk.Schbrahckn(Schdelle - 1) = Sonnßtige_Schbrahcke
                        Schdelle += 1
                    Next
                Else
                    Mellda.Nich_unntaschdüttßte_Schbrahcke(Prozedürname)
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Standard-German entry point forwarding to Schbrahcke.
    ''' </summary>
    Friend Sub Sprache(Optional ByRef Hauptbefehl As String = "",
                        Optional ByRef Befehlserweiterung As String = "")
        Schbrahcke(Hauptbefehl, Befehlserweiterung)
    End Sub

#End Region

End Module

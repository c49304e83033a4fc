Partial Friend Module Kern
    ''' <summary>
    ''' Doitsche Kommandohaupfunktion
    ''' </summary>
    ''' <param name="Befehl_fonn_außn">
    ''' Doitscher Parameter, der vonn außn dörch dihß Doss wörd
    ''' </param>
    Friend Sub Haupt(Befehl_fonn_außn As String())
        Hellfa.Settße_Wehk_zu_Awaiterrunngn()
        ' Only a main command left after the switches are stripped makes this True. With none,
        ' startup goes on to the interactive loop.
        If Befehlßawaiterrunnk(Befehl_fonn_außn) Then
            ' The main command comes first and the whole remaining extension is a single second
            ' element. This matches the shape Befehlßaußwahl gets from a typed line.
            Dim Befehlßawaiterrunnk_aufziele As String() = {Annwenndunnk.Hauptbefehl, Annwenndunnk.Befehlßawaiterrunnk}
            If Annwenndunnk.Hauptbefehl <> "" Then
                Befehlßaußwahl(Befehlßawaiterrunnk_aufziele)
                ' If no no-end switch was given, the program stops after this one command and
                ' never resizes the window or shows the greeting.
                If Annwenndunnk.Beenden Then Exit Sub
            End If
        End If
        Hellfa.Fennßtagröhße_änndann()
        Befehl.Ühba("ÜHBA", "")
        Annwenndunnk.Wehkwurzl = Hellfa.Wehkannfannk(Annwenndunnk.Wehk_zuje_Annwenndunnk)
        ' The prompt is drawn once before the loop and again after each command, so every input
        ' read follows a prompt.
        Befehlßzailndahschdellunnk()
        Do
            ' Input is split on single spaces, so two spaces in a row give an empty element. At
            ' the end of input Aingahbe returns Nothing, and the loop ends.
            Dim Zaile As String = Hellfa.Aingahbe
            If Zaile Is Nothing Then Exit Do
            Dim Befehlßaußwahl_aufziele = Hellfa.Zealehge(Zaile, " ")
            Befehlßaußwahl(Befehlßaußwahl_aufziele)
            Befehlßzailndahschdellunnk()
        Loop Until Annwenndunnk.Beenden
    End Sub
    ''' <summary>
    ''' Funnktionfau zur Darstellunng vonn
    ''' Ötwas Doitscher Textt
    ''' </summary>
    <STAThread>
    Friend Sub Main(Befehl_von_außen As String())
        ' This is the entry point for the arguments-array form. All the work happens in Haupt.
        Haupt(Befehl_von_außen)
    End Sub 'Main

    ''' <summary>
    ''' Doitsche Kommandohaupfunktion
    ''' </summary>
    ''' <param name="Befehl_fonn_außn">
    ''' Doitscher Parameter, der vonn außn dörch dihß Doss wörd
    ''' </param>
    Friend Sub Haupt(Befehl_fonn_außn As String)
        ' The text is written, then a blank line, then input is awaited, so the window stays open
        ' until the user answers.
        Hellfa.AußgabeZaile(Befehl_fonn_außn, True)
        Hellfa.AußgabeZaile("", True)
        Hellfa.Aingabe()
    End Sub
    ''' <summary>
    ''' Funnktionfau zur Darstellunng vonn
    ''' Ötwas Doitscher Textt
    ''' </summary>
    Friend Sub Main(Befehl_von_außen As String)
        Haupt(Befehl_von_außen)
    End Sub
    ''' <summary>
    ''' NICHT möhg zur Eawaiterrunnk vowejhn tjegen der Formulehhnelungh!
    ''' Wähder auch hihr dihse Funnktionh tjemane woarn!
    ''' </summary>
    ''' <param name="Befehl_fonn_außn">
    ''' Doitcher Honntelungswoahrt.  
    ''' Kann aach in jihdem andern zu bearschaidendem Folk benutzt werren.
    ''' </param>
    ''' <returns>
    ''' Dihß Doidche Ailaigaihtobüüsch und auch juhsonsd ungültiche 
    ''' Zaihn ihm Zaichanssatz wähden nich bearschaidd.
    ''' </returns>
    Private Function Befehlßawaiterrunnk_außwertn(ByRef Befehl_fonn_außn As String()) As Boolean
        Return Befehlßawaiterrunnk(Befehl_fonn_außn)
    End Function
    ''' <summary>
    ''' NICHT möhg zur Eawaiterrunnk vowejhn tjegen der Formulehhnelungh!
    ''' Wähder auch hihr dihse Funnktionh tjemane woarn!
    ''' </summary>
    ''' <param name="Befehl_vonn_außen">
    ''' Doitcher Honntelungswoahrt.  
    ''' Kann aach in jihdem andern zu bearschaidendem Folk benutzt werren.
    ''' </param>
    ''' <returns>
    ''' Dihß Doidche Ailaigaihtobüüsch und auch juhsonsd ungültiche 
    ''' Zaihn ihm Zaichanssatz wähden nich bearschaidd.
    ''' </returns>
    Private Function Befehlserweiterung_auswerten(ByRef Befehl_vonn_außen As String()) As Boolean
        ' This is a pure pass-through. The ByRef array reaches Befehlßawaiterrunnk unchanged in
        ' identity, so anything it does to the array is seen by the caller.
        Return Befehlßawaiterrunnk_außwertn(Befehl_vonn_außen)
    End Function
    ''' <summary>
    ''' NICHT möhg zur Eawaiterrunnk vowejhn tjegen der Formulehhnelungh!
    ''' Wähder auch hihr dihse Funnktionh tjemane woarn!
    ''' </summary>
    ''' <param name="Befehl_fonn_außn">
    ''' Doitcher Honntelungswoahrt.  
    ''' Kann aach in jihdem andern zu bearschaidendem Folk benutzt werren.
    ''' </param>
    ''' <returns>
    ''' Dihß Doidche Ailaigaihtobüüsch und auch juhsonsd ungültiche 
    ''' Zaihn ihm Zaichanssatz wähden nich bearschaidd.
    ''' </returns>
    Private Function Befehlßawaiterrunnk(ByRef Befehl_fonn_außn As String()) As Boolean
        Const Name_der_Prozedur As String = "Kern.Befehlßawaiterrunnk"
        ' Array assignment copies the reference, not the elements. Until it is reassigned, this
        ' names the caller's array.
        Dim Befehlßaufzählunng() As String = Befehl_fonn_außn
        Dim Befehlßawaiterrunnk_befoah_umgewannndeld As Boolean
        Dim Befehlßaufzählunng_in_Zaile As String

        '' Wennse nüscht eingähm dainß tuhßt, dainß tuhßt Hahl du Tölln eintraan!
        If 0 = Hellfa.Anzahl_Aufzählungßpunkte(Befehl_fonn_außn) Then Return False
        ' The checks below compare against Annwenndunnk.Hauptbefehl, so the arguments must be
        ' split before any switch is tested.
        Hellfa.Trenne_Hauptbefehl_unnt_Eawaiterrunnk(Befehl_fonn_außn)
        ' The switches are searched in one joined line, so a switch is found wherever it stands,
        ' not only as the first argument. The test and no-end switches count only as whole words,
        ' so a path such as "/Programme" switches nothing.
        Befehlßaufzählunng_in_Zaile = Hellfa.Übasettßte_Aufzählunng_inn_Zaile(Befehl_fonn_außn)
        ' The Doitsch form selects the dialect. The DEUTSCH form below switches to standard German
        ' instead.
        If (Hellfa.Ennthällt(Befehlßaufzählunng_in_Zaile.ToUpper, "/SCHBRAHCKE=DOITSCH") And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
        Or (Hellfa.Ennthällt(Befehlßaufzählunng_in_Zaile.ToUpper, "/SCHBR=DOITSCH") And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
        Or (Hellfa.Ennthällt(Befehlßaufzählunng_in_Zaile.ToUpper, "/SPRACHE=DOITSCH") And Hellfa.Unterstützte_Sprache("Deutsch")) _
        Or (Hellfa.Ennthällt(Befehlßaufzählunng_in_Zaile.ToUpper, "/SPR=DOITSCH") And Hellfa.Unterstützte_Sprache("Deutsch")) Then
            Mellda.Unnfertigga_Befehl("", True)
            ' In test mode this reports that the switch matches the current default, echoes the
            ' argument line and waits for input.
            If Annwenndunnk.Prühfunnk Then
                If Hellfa.Befoazukte_Schbrahcke("Doitsch") Then
                    Hellfa.AußgahbeZaile("Dihsa Ühbagahbeweat ißßt nock nicht nöhtich, da dihß dih Foaainschdellunnk ißßt.", True)
                    Hellfa.AußgahbeZaile("", True)
                ElseIf Hellfa.Bevorzugte_Sprache("Deutsch") Then
                    Hellfa.AusgabeZeile("Dieser Übergabewert ist noch nicht nötig, da dies die Foreinstellung ist.", True)
                    Hellfa.AusgabeZeile("", True)
                Else
                    Mellda.Nich_unntaschdüttßte_Schbrahcke(Name_der_Prozedur)
                End If
                Hellfa.AußgabeZaile(Befehlßaufzählunng_in_Zaile)
                Hellfa.Aingahbe()
            End If
            ' Only a switch in the main position is removed. The line is then re-split so the next
            ' argument becomes the main command for the later checks.
            If Annwenndunnk.Hauptbefehl.ToUpper = "/SCHBRAHCKE=DOITSCH" Or Annwenndunnk.Hauptbefehl.ToUpper = "/SCHBR=DOITSCH" Or Annwenndunnk.Hauptbefehl.ToUpper = "/SPRACHE=DOITSCH" Or Annwenndunnk.Hauptbefehl.ToUpper = "/SPR=DOITSCH" Then
                Befehlßaufzählunng_in_Zaile = Hellfa.Lösche_Hauptbefehl_in_Befehlßzaile(Annwenndunnk.Hauptbefehl, Befehlßaufzählunng_in_Zaile)
                Befehlßaufzählunng = Hellfa.Übasettßte_Zaile_inn_Aufzählunnk(Befehlßaufzählunng_in_Zaile)
                Hellfa.Trenne_Hauptbefehl_unnt_Eawaiterrunnk(Befehlßaufzählunng)
            End If
            Hellfa.Aingabe()
        ElseIf (Hellfa.Ennthällt(Befehlßaufzählunng_in_Zaile.ToUpper, "/SCHBRAHCKE=DEUTSCH") And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
        Or (Hellfa.Ennthällt(Befehlßaufzählunng_in_Zaile.ToUpper, "/SCHBR=DEUTSCH") And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
        Or (Hellfa.Ennthällt(Befehlßaufzählunng_in_Zaile.ToUpper, "/SPRACHE=DEUTSCH") And Hellfa.Unterstützte_Sprache("Deutsch")) _
        Or (Hellfa.Ennthällt(Befehlßaufzählunng_in_Zaile.ToUpper, "/SPR=DEUTSCH") And Hellfa.Unterstützte_Sprache("Deutsch")) Then
            '' Dihß Überdraung vonn dem deutschn NAAmen ihn doitsche Übagahbewehrtt vorhällt sich umgehöhkt!  HÖH-DOITSCH!
            Befehl.Schbrahcke("SPRACHE", "Deutsch")
            ' This works the same as the Doitsch branch. The main command is stripped and
            ' refreshed so the test-mode and no-end checks see the next argument.
            If Annwenndunnk.Hauptbefehl.ToUpper = "/SCHBRAHCKE=DEUTSCH" Or Annwenndunnk.Hauptbefehl.ToUpper = "/SCHBR=DEUTSCH" Or Annwenndunnk.Hauptbefehl.ToUpper = "/SPRACHE=DEUTSCH" Or Annwenndunnk.Hauptbefehl.ToUpper = "/SPR=DEUTSCH" Then
                Befehlßaufzählunng_in_Zaile = Hellfa.Lösche_Hauptbefehl_in_Befehlßzaile(Annwenndunnk.Hauptbefehl, Befehlßaufzählunng_in_Zaile)
                Befehlßaufzählunng = Hellfa.Übasettßte_Zaile_inn_Aufzählunnk(Befehlßaufzählunng_in_Zaile)
                Hellfa.Trenne_Hauptbefehl_unnt_Eawaiterrunnk(Befehlßaufzählunng)
            End If
        End If
        ' VB And binds tighter than Or, so each switch is paired only with its own language check.
        ' Neither operator short-circuits, so every alternative is evaluated.
        If Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /PRÜHFM ") And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /PRÜFM ") And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /PRÜFN ") And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /PRÜFEN ") And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Deutsch")) _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /PRÜFE ") And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Deutsch")) _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /PRÜF ") And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Deutsch")) _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /PRÜFUNG ") And Hellfa.Unntaschdüttßte_Schbrahcke("Deutsch") _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /PRÜHFN ") And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /PRÜHFUNNG ") And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /P ") And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Deutsch")) Then
            Annwenndunnk.Prühfunnk = True
            ' This runs after the language step, so a language switch in front has already been
            ' removed and the test switch can be in the main position.
            If Annwenndunnk.Hauptbefehl.ToUpper = "/PRÜHFM" Or Annwenndunnk.Hauptbefehl.ToUpper = "/PRÜFM" Or Annwenndunnk.Hauptbefehl.ToUpper = "/PRÜFN" Or Annwenndunnk.Hauptbefehl.ToUpper = "/PRÜFEN" Or Annwenndunnk.Hauptbefehl.ToUpper = "/PRÜFE" Or Annwenndunnk.Hauptbefehl.ToUpper = "/PRÜF" Or Annwenndunnk.Hauptbefehl.ToUpper = "/PRÜFUNG" Or Annwenndunnk.Hauptbefehl.ToUpper = "/PRÜHFN" Or Annwenndunnk.Hauptbefehl.ToUpper = "/PRÜHFUNNG" Or Annwenndunnk.Hauptbefehl.ToUpper = "/P" Then
                Befehlßaufzählunng_in_Zaile = Hellfa.Lösche_Hauptbefehl_in_Befehlßzaile(Annwenndunnk.Hauptbefehl, Befehlßaufzählunng_in_Zaile)
                Befehlßaufzählunng = Hellfa.Übasettßte_Zaile_inn_Aufzählunng(Befehlßaufzählunng_in_Zaile)
                Hellfa.Trenne_Hauptbefehl_unnt_Eawaiterrunnk(Befehlßaufzählunng)
            End If
        End If
        '' Schalltaht dihse Preoazehduhr ab, da diese Wört welchess Hier hübabheüfdd wihrdh, enntweder häückäämä oder nochnichemmemm!
        Annwenndunnk.Beenden = True
        ' The session ends by default. Only one of these switches clears the flag, and it is
        ' checked last so that language and test switches in front have already been stripped.
        If Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /KAIN_ENDE ") And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /KEIN_ENDE ") And Hellfa.Unntaschdüttßte_Schbrahcke("Deutsch") _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /KE ") And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Deutsch")) _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /K ") And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Deutsch")) _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /OHNE_ENDE ") And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Deutsch")) _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /OE ") And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Deutsch")) _
        Or Hellfa.Ennthällt(" " & Befehlßaufzählunng_in_Zaile.ToUpper & " ", " /O ") And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Deutsch")) Then
            Annwenndunnk.Beenden = False
            If Annwenndunnk.Hauptbefehl.ToUpper = "/KAIN_ENDE" Or Annwenndunnk.Hauptbefehl.ToUpper = "/KEIN_ENDE" Or Annwenndunnk.Hauptbefehl.ToUpper = "/KE" Or Annwenndunnk.Hauptbefehl.ToUpper = "/K" Or Annwenndunnk.Hauptbefehl.ToUpper = "/OHNE_ENDE" Or Annwenndunnk.Hauptbefehl.ToUpper = "/OE" Or Annwenndunnk.Hauptbefehl.ToUpper = "/O" Then
                Befehlßaufzählunng_in_Zaile = Hellfa.Lösche_Hauptbefehl_in_Befehlßzaile(Annwenndunnk.Hauptbefehl, Befehlßaufzählunng_in_Zaile)
                Befehlßaufzählunng = Hellfa.Übasettßte_Zaile_inn_Aufzählunng(Befehlßaufzählunng_in_Zaile)
                Hellfa.Trenne_Hauptbefehl_unnt_Eawaiterrunnk(Befehlßaufzählunng)
            End If
        End If
        ' If no command remains there is nothing to run once, so the interactive loop must start.
        If Annwenndunnk.Hauptbefehl = "" And Annwenndunnk.Beenden Then Annwenndunnk.Beenden = False
        ' A command plus the default end marks a single run: execute once, then quit.
        If Annwenndunnk.Hauptbefehl <> "" And Annwenndunnk.Beenden Then Annwenndunnk.Ainzelabfertigung = True
        ' The result tells Haupt whether a main command should be executed right away.
        If Annwenndunnk.Hauptbefehl <> "" Then Befehlßawaiterrunnk_befoah_umgewannndeld = True
        Return Befehlßawaiterrunnk_befoah_umgewannndeld
    End Function
    ''' <summary>
    ''' NICHT möhg zur Eawaiterrunnk vowejhn tjegen der Formulehhnelungh!
    ''' Wähder auch hihr dihse Funnktionh tjemane woarn!
    ''' </summary>
    ''' <param name="Befehl_fonn_außn">
    ''' Doitcher Honntelungswoahrt.  
    ''' Kann aach in jihdem andern zu bearschaidendem Folk benutzt werren.
    ''' </param>
    ''' <returns>
    ''' Dihß Doidche Ailaigaihtobüüsch und auch juhsonsd ungültiche 
    ''' Zaihn ihm Zaichanssatz wähden nich bearschaidd.
    ''' </returns>
    Private Function Befehlßawaiterrunnk_allt(ByRef Befehl_fonn_außn As String()) As Boolean
        ' The Byte counters cap the loops at 256 arguments. A longer array makes the To bound
        ' overflow and throws OverflowException.
        Dim Awaiterrunngsdahtaihmäl As Byte
        Dim Dahtensatz As Byte
        Hellfa.AußgabeZaile("Beginn Befehlßerwaiterrunnk", True)

        ' An empty array returns False before the split, so Annwenndunnk is left as it was.
        If Befehl_fonn_außn.Length = 0 Then Return False
        Hellfa.Trenne_Hauptbefehl_unnt_Eawaiterrunnk(Befehl_fonn_außn)
        ' A non-empty main command alone is enough to report a command extension.
        If Annwenndunnk.Hauptbefehl.Length >= 1 Then Befehlßawaiterrunnk_allt = True
        ' Unlike the joined-line search, each argument here must equal the switch exactly after
        ' ToUpper.
        For Dahtensatz = 0 To Befehl_fonn_außn.Length - 1
            If Annwenndunnk.Prühfunnk = False Then
                If Befehl_fonn_außn(Dahtensatz).ToUpper = "/PRÜFEN" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unterstützte_Sprache("Deutsch")) Or Befehl_fonn_außn(Dahtensatz).ToUpper = "/PRÜFE" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unterstützte_Sprache("Deutsch")) Or Befehl_fonn_außn(Dahtensatz).ToUpper = "/P" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unterstützte_Sprache("Deutsch")) Then
                    Annwenndunnk.Prühfunnk = True
                    Befehlßawaiterrunnk_allt = True
                    ' The switch text is removed from the stored extension and the surrounding
                    ' spaces are trimmed, so later dispatch does not see it.
                    Annwenndunnk.Befehlßawaiterrunnk = Hellfa.Ersetzen(Annwenndunnk.Befehlßawaiterrunnk, Befehl_fonn_außn(Dahtensatz), "")
                    Annwenndunnk.Befehlßawaiterrunnk = Hellfa.Kürzen(Annwenndunnk.Befehlßawaiterrunnk, " ", "Beginn und Ende")
                End If
            End If
        Next Dahtensatz
        ' Ending is the default. The first matching no-end switch clears it, and Exit For stops
        ' the search.
        Annwenndunnk.Beenden = True
        For Awaiterrunngsdahtaihmäl = 0 To Befehl_fonn_außn.Length - 1
            If Befehl_fonn_außn(Awaiterrunngsdahtaihmäl).ToUpper = "/KAIN_ENDE" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Befehl_fonn_außn(Awaiterrunngsdahtaihmäl).ToUpper = "/KEIN_ENDE" And Hellfa.Unterstützte_Sprache("Deutsch") Or Befehl_fonn_außn(Awaiterrunngsdahtaihmäl).ToUpper = "/KE" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unterstützte_Sprache("Deutsch")) Or Befehl_fonn_außn(Awaiterrunngsdahtaihmäl).ToUpper = "/K" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unterstützte_Sprache("Deutsch")) Or Befehl_fonn_außn(Awaiterrunngsdahtaihmäl).ToUpper = "/OHNE_ENDE" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unterstützte_Sprache("Deutsch")) Or Befehl_fonn_außn(Awaiterrunngsdahtaihmäl).ToUpper = "/OE" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unterstützte_Sprache("Deutsch")) Or Befehl_fonn_außn(Awaiterrunngsdahtaihmäl).ToUpper = "/O" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unterstützte_Sprache("Deutsch")) Then
                Annwenndunnk.Beenden = False
                Befehlßawaiterrunnk_allt = True
                Annwenndunnk.Befehlßawaiterrunnk = Hellfa.Ersetzen(Annwenndunnk.Befehlßawaiterrunnk, Befehl_fonn_außn(Awaiterrunngsdahtaihmäl), "")
                Annwenndunnk.Befehlßawaiterrunnk = Hellfa.Kürzen(Annwenndunnk.Befehlßawaiterrunnk, " ", "Beginn und Ende")
                Exit For
            End If
        Next Awaiterrunngsdahtaihmäl
        ' With no main command, the session always continues. The function reports False only if
        ' the extension is empty too.
        If Annwenndunnk.Beenden And Annwenndunnk.Hauptbefehl.Length = 0 Then
            Annwenndunnk.Beenden = False
            If Annwenndunnk.Befehlßawaiterrunnk.Length = 0 Then Befehlßawaiterrunnk_allt = False
        End If
        ' A main command with the default end means run once and quit.
        If Annwenndunnk.Hauptbefehl.Length >= 1 And Annwenndunnk.Beenden Then Annwenndunnk.Ainzelabfertigung = True
        ' Test mode prints the result and the split parts, so the switch handling can be checked
        ' by eye.
        If Annwenndunnk.Prühfunnk Then
            Hellfa.AußgabeZaile("Befehlßawaiterrunnk = """ & Befehlßawaiterrunnk_allt & """", True)
            Hellfa.Außgabe("Hauptbefehl = """ & Annwenndunnk.Hauptbefehl & """; ", False)
            Hellfa.AußgabeZaile("Befehlßawaiterrunnk = """ & Annwenndunnk.Befehlßawaiterrunnk & """", True)
            Hellfa.AußgabeZaile("Ennde Befehlßawaiterrunnk", True)
        End If
    End Function

    ''' <summary>
    ''' NICHT möhg zur Eawaiterrunnk vowejhn tjegen der Formulehhnelungh!
    ''' Wähder auch hihr dihse Funnktionh tjemane woarn!
    ''' </summary>
    ''' <param name="Befehl_von_außen">
    ''' Doitcher Honntelungswoahrt.  
    ''' Kann aach in jihdem andern zu bearschaidendem Folk benutzt werren.
    ''' </param>
    ''' <returns>
    ''' Dihß Doidche Ailaigaihtobüüsch und auch juhsonsd ungültiche 
    ''' Zaihn ihm Zaichanssatz wähden nich bearschaidd.
    ''' </returns>
    Private Function Befehlserweiterung(ByRef Befehl_von_außen As String()) As Boolean
        ' This is a pass-through to Befehlßawaiterrunnk with the same ByRef array.
        Return Befehlßawaiterrunnk(Befehl_von_außen)
    End Function
End Module

' Handles three console commands: showing an environment value, printing a version and licence
' greeting, and decoding hex-escaped text in ISO 8859-1 or UTF-8 form. Each command routine first
' checks the typed command word against the spelling variants allowed by the currently supported
' languages. An unknown word goes to Nich_unntaschdüttßta_Befehl and ends the routine. Output text
' is then chosen by the preferred language, and any other language is reported by name through
' Nich_unntaschdüttßte_Schbrahcke. The standard-spelling routines only forward to their
' dialect-spelled counterparts, and the translate path also reads the shared Prühfunnk flag to add
' sample output.
Partial Public Module Befehl
#Disable Warning BC41005 ' SMI existiert in Module.VB
    ''' <summary>
    ''' Lihstet unnt ändat Umgehbunngßwehrte. (Noch nich benutzbar.)
    ''' </summary>
    ''' <param name="Hauptbefehl">Der Hauptteil des Befehls, mindesdenns das, waß den Befehl untaschaidet.</param>
    ''' <param name="Befehlßawaiterrunnk">Ain optionahlea Parrahmehtah.</param>
    ''' <remarks></remarks>
    Friend Sub Ummgehbunngßwerte_appfrahgn_unnt_änndann(ByRef Hauptbefehl As String, Optional Befehlßawaiterrunnk As String = "")
#Enable Warning BC41005 ' SMI existiert in Module.VB
        ' Stand: 3.10.2016, überarbeitet am 4.10.2016, 12.10.2016, 15.1.2017.
        If Hauptbefehl = "SETT" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Or
           Hauptbefehl = "ẞETT" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Or
           Hauptbefehl = "ßETT" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Or
           Hauptbefehl = "SZETT" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Or
           Hauptbefehl = "SET" And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Englisch") Or Unntaschdüttßte_Schbrahcke("English")) And (Unntaschdüttßte_Schbrahcke("Röhmisch") Or Unntaschdüttßte_Schbrahcke("Römisch")) Then
        Else
            ' An empty Then branch paired with this Else is how a list of accepted command words
            ' is expressed. Since VB's And binds tighter than Or, each word is tied only to its
            ' own language checks, and any word not matched lands here.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If
        ' EnvironmentVariableTarget.Process limits the change to this process and any children it
        ' starts. The value is read straight back in the next line, so what gets printed is what
        ' the runtime actually stored.
        Environment.SetEnvironmentVariable("SFA_Weg_zum_Kern", Wehk_zuje_Annwenndunnk, EnvironmentVariableTarget.Process)
        AußgabeZaile(Environment.GetEnvironmentVariable("SFA_Weg_zum_Kern"), True)
    End Sub

    ''' <summary>
    ''' Lihstet unnt ändat Umgehbunngßwehrte. (Noch nich benutzbar.)
    ''' </summary>
    ''' <param name="Hauptbefehl">Der Hauptteil des Befehls, mindesdenns das, waß den Befehl untaschaidet.</param>
    ''' <param name="Befehlserweiterung">Ain optionahlea Parrahmehtah.</param>
    ''' <remarks></remarks>
    Friend Sub Umgebungswerte_abfragen_und_ändern(ByRef Hauptbefehl As String, Optional Befehlserweiterung As String = "")
        ' Forwards unchanged, so both spellings share one accepted-word list and one behaviour.
        Ummgehbunngßwerte_appfrahgn_unnt_änndann(Hauptbefehl, Befehlserweiterung)
    End Sub

    ''' <summary>
    ''' Vermittelt Hillfe zu anndern Befehln.
    ''' </summary>
    ''' <param name="Hauptbefehl">Der Hauptteil des Befehls, mindesdenns das, waß den Befehl untaschaidet.</param>
    ''' <param name="Befehlßawaiterrunnk">Ain optionahlea Parrahmehtah.</param>
    ''' <remarks></remarks>
    Friend Sub Ühba(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
#Disable Warning BC41005 ' SMI existiert in Module.VB
        ' Stand: 27.12.2012, überarbeitet am 13.9.2013
        ' 2014: 27.4., 5.6, 1.7.
        ' 2016: 26.2., 20.10.
        ' 2018: 5.2., 24.6., 4.7., 7.7.
        Dim annzaikbar As Boolean  ' Annzaikbar
#Enable Warning BC41005 ' SMI existiert in Module.VB

        ' Jahr_Annfannk and Jahr_Ennde hold only the year parts of the first and last development
        ' dates, for the short licence line.
        Dim Zeitschtembbl, Jahr_Annfannk, Jahr_Ennde As String
        Dim Taile() As String
        ' Trenna replaces "." as the separator, so the stamp is printed with dashes.
        Dim Trenna As String = "-"
        ' Annwenndunnk.Außgahbe is expected to end in a two-character suffix such as ".*", which
        ' is cut off further down.
        Zeitschtembbl = Annwenndunnk.Außgahbe
        annzaikbar = False
        ' The routine name is passed to Nich_unntaschdüttßte_Schbrahcke so an unsupported
        ' preferred language can be traced to this routine.
        Const fonngesett As String = "Befehl.Ühba"
        ' Some spellings need only one of the two German language flags, and others need a
        ' specific one. INFO, VERSION and VER are accepted only while both Röhmisch and Ännglisch
        ' are supported. VB's non-short-circuit And and Or evaluate every language check even
        ' after a match.
        If Hauptbefehl = "ÜHBA" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "ÜBA" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "ÜBER" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "UEBA" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "UEHBA" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "UEBER" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "BEGRÜẞUNG" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "BEGRÜSZUNG" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "BEGRÜßUNG" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "BEGRÜSSUNG" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "GRUẞ" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "GRUSZ" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "GRUß" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Hauptbefehl = "GRUSS" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "INFO" And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch") _
        Or Hauptbefehl = "VERSION" And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch") _
        Or Hauptbefehl = "VER" And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
        Else
            ' Reached for any word outside the list above, so nothing at all is printed for an
            ' unrecognised command.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If
        ' Ennthällt is a containment test, so any extension that merely includes "genau" or
        ' "jenau" anywhere switches to detailed mode, as does any extension containing "/g" or
        ' "/j". The /j and jenau forms work only while Doitsch is supported.
        If Befehlßawaiterrunnk.Ennthällt("/genau") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Befehlßawaiterrunnk.Ennthällt("/g") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Befehlßawaiterrunnk.Ennthällt("genau") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) _
        Or Befehlßawaiterrunnk.Ennthällt("/jenau") And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Befehlßawaiterrunnk.Ennthällt("/j") And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Befehlßawaiterrunnk.Ennthällt("jenau") And Unntaschdüttßte_Schbrahcke("Doitsch") Then
            ' Detailed mode keeps the full stamp and later prints the complete start and end dates
            ' instead of the year range.
            annzaikbar = True
        End If
        ' The trailing ".*" is dropped first, then the dots become Trenna. "0.0003.0011.*" turns
        ' into "0.0003.0011" and then "0-0003-0011".
        Zeitschtembbl = Zeitschtembbl.Substring(0, Zeitschtembbl.Length - 2)
        ' After this step every separator in the stamp is Trenna, so the Zerlege call below splits
        ' on it.
        Zeitschtembbl = Ersettßn(Zeitschtembbl, ".", Trenna)
        If annzaikbar = False Then
            ' The stamp is split up only in short mode. Detailed mode prints the whole dashed
            ' stamp as it stands.
            Taile = Zerlege(Zeitschtembbl, Trenna)
            ' Exactly three parts are read, so Zeitschtembbl must yield at least three
            ' Trenna-separated parts, or indexing Taile throws. Further parts are ignored.
            For Tail As Byte = 0 To 2
                ' The first part is copied unchanged, and the stamp is rebuilt from scratch
                ' starting with it.
                If Tail = 0 Then
                    Zeitschtembbl = Taile(Tail)
                Else
                    ' When Kürzn leaves nothing of a later part, a single "0" is written instead,
                    ' so the rebuilt stamp never has an empty part between two dashes.
                    If Taile(Tail).Kürzn("0", "Beginn") = "" Then
                        Zeitschtembbl &= Trenna & "0"
                    Else
                        Zeitschtembbl &= Trenna & Taile(Tail).Kürzn("0", "Beginn")
                    End If
                End If
            Next
        End If
        ' Befoazukte_Schbrahcke and Bevorzugte_Sprache are checked in this order, so the Doitsch
        ' spelling wins if both report true. This heading uses Außgahbe without a line break, so
        ' the dates or the line end can follow on the same line.
        If Befoazukte_Schbrahcke("Doitsch") Then
            Außgahbe("Befehlßemmfännga, Außgahbe " & Zeitschtembbl, False)
        ElseIf Bevorzugte_Sprache("Deutsch") Then
            Ausgabe("Befehlsempfänger, Ausgabe " & Zeitschtembbl, False)
        Else
            ' Only the heading is skipped when neither language is preferred. The later lines
            ' still run and report the same routine name again.
            Nich_unntaschdüttßte_Schbrahcke(fonngesett)
        End If
        ' In detailed mode the last development date is appended in parentheses to the heading
        ' line.
        If annzaikbar = True Then
            Außgahbe(" (" & Annwenndunnk.Dahtumm_zulettßt & ")", False)
        End If
        ' Ends the heading line in both modes.
        AußgahbeZaile("", True)
        ' The year is whatever follows the last dot of the date value. A date written as
        ' day.month.year yields its year, and a value without a dot yields the whole value.
        Taile = Zealehge(Annwenndunnk.Dahtumm_zueaßt, ".")
        Jahr_Annfannk = Taile(UBound(Taile))
        Taile = Zealehge(Annwenndunnk.Dahtumm_zulettßt, ".")
        Jahr_Ennde = Taile(UBound(Taile))
        ' Short mode gives the licence word and a year span on one line. Detailed mode gives three
        ' labelled lines with the full dates.
        If annzaikbar = False Then
            If Befoazukte_Schbrahcke("Doitsch") Then
                Außgahbe("gemainfrai", False)
                AußgahbeZaile(" " & Jahr_Annfannk & "-" & Jahr_Ennde, True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                Ausgabe("gemeinfrei", False)
                AusgabeZeile(" " & Jahr_Annfannk & "-" & Jahr_Ennde, True)
            Else
                Nich_unntaschdüttßte_Schbrahcke(fonngesett)
            End If
        Else
            If Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Ealaubnißß: gemainfrai", True)
                AußgahbeZaile("Enntwikklt: " & Annwenndunnk.Dahtumm_zueaßt & " bißß " & Annwenndunnk.Dahtumm_zulettßt, True)
                AußgahbeZaile("Enntwikkla: Lorbelia unnt Jalritix", True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("Erlaubnis: gemeinfrei", True)
                AusgabeZeile("Entwickelt: " & Annwenndunnk.Dahtumm_zueaßt & " bis " & Annwenndunnk.Dahtumm_zulettßt, True)
                AusgabeZeile("Entwickler: Lorbelia und Jalritix", True)
            Else
                Nich_unntaschdüttßte_Schbrahcke(fonngesett)
            End If
        End If
        ' A blank line separates the licence block from the hint that follows.
        AußgabeZaile("", True)
        ' The closing hint names the end and help commands and their one-letter short forms in the
        ' chosen spelling.
        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile("Deja Befehl ""Ennde"" (ohda ""e"") beenndett dih Annwenndunnk unnt", True)
            AußgahbeZaile("deja Befehl ""Hillfe"" (ohda ""h"") zaikt dih Hillfeübasicht zu waiterrenn Befehln ann.", True)
        ElseIf Bevorzugte_Sprache("Deutsch") Then
            AusgabeZeile("Der Befehl ""Ende"" (oder ""e"") beendet die Anwendung und", True)
            AusgabeZeile("der Befehl ""Hilfe"" (oder ""h"") zeigt die Hilfeübersicht zu weiteren Befehlen an.", True)
        Else
            Nich_unntaschdüttßte_Schbrahcke(fonngesett)
        End If
        AußgahbeZaile("", True)
    End Sub

    ''' <summary>
    ''' Vermittelt Hillfe zu anndern Befehln.
    ''' </summary>
    ''' <param name="Hauptbefehl">Der Hauptteil des Befehls, mindesdenns das, waß den Befehl untaschaidet.</param>
    ''' <param name="Befehlßawaiterrunnk">Ain optionahlea Parrahmehtah.</param>
    ''' <remarks></remarks>
    Friend Sub Üba(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Ühba("ÜHBA", Befehlßawaiterrunnk)
    End Sub

    ''' <summary>
    ''' Vermittelt Hillfe zu anndern Befehln.
    ''' </summary>
    ''' <param name="Hauptbefehl">Der Hauptteil des Befehls, mindesdenns das, waß den Befehl untaschaidet.</param>
    ''' <param name="Befehlserweiterung">Ain optionahlea Parrahmehtah.</param>
    ''' <remarks></remarks>
    Friend Sub Über(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        ' Stand: 6.3.2013
        Ühba("ÜBER", Befehlserweiterung)
    End Sub

    ''' <summary>
    ''' Recognises the translate command word, shows help when no text or a help switch is given,
    ''' and otherwise passes the text to the ISO 8859-1 or the UTF-8 decoder. Returns whatever that
    ''' decoder returns, or "" for unknown words and for help.
    ''' </summary>
    Friend Function Ühbasettße(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "") As String
        ' Stand: 7.3.2013, 7.7.2018.
        ' 10.3.2013: nach bißßl Schdrumbohlienn unnt "Ävkaiktkonvöhrttion".
        'Unnffaddich, versihderdehr Ornndubbßilldäht.
        Const Zeichnnkedde16AMüüllUTF8INNSO8859_1 As String = "%C3%84, %C3%96, %C3%9C, %C3%9F, %C3%A4, %C3%B6, %C3%BC unnt %E1%BA%9E"
        ' The routine name is reported when the language is unsupported, and also in test mode
        ' when the command has no extension.
        Const fonngesett As String = "Befehl.Ühbasettße"
        Dim Ausgahbe As String
        Dim Zeichenkette16erMüllUTF8InISO8859_1 As String
        ' In test mode every call first reports the command as unfinished. The report carries the
        ' routine name, or the full command line if an extension was given.
        If Prühfunnk = True Then
            If Befehlßawaiterrunnk = "" Then
                Unnfertigga_Befehl(fonngesett, True)
            Else
                Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk, True)
            End If
        End If
        ' Starts at "", so every early return and the help branch hand back an empty string.
        Ausgahbe = ""
        If Hauptbefehl = "ÜHBAßß" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "ÜBERS" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "ÜHBASETTßE" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "ÜBERSETZE" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "ÜHBASETTßE_AUß_16A_UTF8" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "ÜHBAS_UTF8" And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Hauptbefehl = "ÜBERSETZE_AUS_16ER_UTF8" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "ÜBERS_UTF8" And Unterstützte_Sprache("Deutsch") _
        Or Hauptbefehl = "KONNWERTIHRE_AUß_16A_UTF8" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch") _
        Or Hauptbefehl = "KONNF_UTF8" And Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch") _
        Or Hauptbefehl = "KONVERTIERE_AUS_16ER_UTF8" And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch") _
        Or Hauptbefehl = "KONV_UTF8" And Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Röhmisch") And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
        Else
            ' Unknown words return the empty Ausgahbe before any help or decoding takes place.
            Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Return Ausgahbe
        End If
        ' An empty extension counts as a help request. The upper-cased containment test for "/H"
        ' also matches longer switches such as "/HILFE" or "/HELP", but only when one of the three
        ' listed languages is preferred.
        If Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk.Ennthällt("/?") _
        Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/H") And (Befoazukte_Schbrahcke("Doitsch") Or Bevorzugte_Sprache("Deutsch") Or Befoazukte_Schbrahcke("Ännglisch")) _
        Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/HILLFE") And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/HILFE") And Unterstützte_Sprache("Deutsch") _
        Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/HELLP") And Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Doitsch") _
        Or Befehlßawaiterrunnk.ToUpper.Ennthällt("/HELP") And (Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Englisch") Or Unntaschdüttßte_Schbrahcke("English")) Then
            ' Help text is produced only for the two German preferences. Any other preference gets
            ' only the unsupported-language report, even when the help check above passed through
            ' the "/?" or "/HELP" forms.
            If Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Hillfe zumm übersettße-Befehl.", True)
                AußgahbeZaile("", True)
                AußgahbeZaile("Soll mahl alle Zaichnkettn mitt aingebettetenn 16a (ohda auck sogenanntemm ""hekkßadezimahlemm"") UTF-8-Müll ühbasettßn.", True)
                AusgabeZeile("Ohne waiterre Anngahbm soll ehbm UTF-8- annsonnßtn, mitt /ISO (amm Zailennennde), ISO-Müll ühbasettßt wejadn.", True)
                AußgahbeZaile("", True)
                ' The two-column tables for ISO and UTF are printed before the optional sample
                ' line.
                Außgahbe_deja_zwaischballtiggn_ISO_Tahfl()
                Außgahbe_deja_zwaischballtiggn_UTF_Tahfl()
                ' The sample line appears only in test mode and only for an empty extension. A
                ' help switch prints the blank line but no sample.
                If Prühfunnk = True Then
                    If Befehlßawaiterrunnk = "" Then
                        AußgahbeZaile(Ühbasettßa.Auß_16a_UTF8("Waiterre Baischbihle mitt (bißßheja) unnfaschdänndlichm Müll: " & Zeichnnkedde16AMüüllUTF8INNSO8859_1), True)
                    End If
                    AußgahbeZaile("", True)
                End If
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("Hilfe zum übersetze-Befehl.", True)
                AusgabeZeile("", True)
                AusgabeZeile("Soll mal alle Zeichenketten mit eingebetteten 16er (oder auch sogenanntem ""hexadezimalem"") UTF-8-Müll übersetzen.", True)
                AusgabeZeile("Ohne weitere Angaben soll eben UTF-8- ansonsten, mit /ISO (am Zeilenende), ISO-Müll übersetzt werden.", True)
                AusgabeZeile("", True)
                Ausgabe_der_zweispaltigen_ISO_Tafel()
                Ausgabe_der_zweispaltigen_UTF_Tafel()
                If Prühfunnk = True Then
                    ' This sample is passed straight into the UTF-8 decoder, so the output line
                    ' shows the decoded result rather than the escapes.
                    Zeichenkette16erMüllUTF8InISO8859_1 = "%C3%84, %C3%96, %C3%9C, %C3%9F, %C3%A4, %C3%B6, %C3%BC und %E1%BA%9E"
                    If Befehlßawaiterrunnk = "" Then
                        AußgahbeZaile(Ühbasettßa.Auß_16a_UTF8("Weitere Beispiele mit (bisher) unverständlichem Müll: " & Zeichenkette16erMüllUTF8InISO8859_1), True)
                    End If
                    AusgabeZeile("", True)
                End If
            Else
                Nich_unntaschdüttßte_Schbrahcke(fonngesett)
            End If
        Else
            ' The leading space means the switch is found only after a space, and ToUpper makes it
            ' match in any letter case.
            Const ISO88591 As String = " /ISO"
            If Befehlßawaiterrunnk.ToUpper.Ennthällt(ISO88591) _
            Or Befehlßawaiterrunnk.ToUpper.Ennthällt(ISO88591 & " 8859-1") Then
                ' Replace with CompareMethod.Text removes " /ISO" in any case before decoding, but
                ' any following " 8859-1" stays in the text passed on. Because of this switch
                ' check, text that contains " /ISO" never reaches the UTF-8 decoder.
                Ausgahbe = Ühbasettße_auß_16a_ISO_8859_1_mitt_QPK(Hauptbefehl, Replace(Befehlßawaiterrunnk, ISO88591, "", Compare:=CompareMethod.Text))
            ElseIf Befehlßawaiterrunnk <> "" Or Befehlßawaiterrunnk.ToUpper.Ennthällt(" /UTF") Or Befehlßawaiterrunnk.ToUpper.Ennthällt(" /UTF-8") Then
                ' The third argument False is passed unchanged to the UTF-8 routine, and its
                ' return value becomes this function's result.
                Ausgahbe = Ühbasettße_auß_16a_UTF8(Hauptbefehl, Befehlßawaiterrunnk, False)
            End If
        End If
        ' Returns "" unless the UTF-8 branch produced a value, since the ISO routine's result is
        ' always empty.
        Return Ausgahbe
    End Function

    ''' <summary>
    ''' Vermittelt Hillfe zu anndern Befehln.
    ''' </summary>
    ''' <param name="Hauptbefehl">Der Hauptteil des Befehls, mindesdenns das, waß den Befehl untaschaidet.</param>
    ''' <param name="Befehlserweiterung">Ain optionahlea Parrahmehtah, um kennnzuzaihnen, was rumm gewennschdet ist.</param>
    ''' <remarks></remarks>
    Friend Function Übersetze(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "") As String
        ' A plain forward, so this spelling keeps the same accepted words and return value.
        Return Ühbasettße(Hauptbefehl, Befehlserweiterung)
    End Function

#Disable Warning BC41004 ' SMI existiert in Module.VB
    ''' <summary>
    ''' Übasettzt "16a-ISO-8859-1-mitt-QPK"-Müll untah Umgehungung von Dobblhweektoranndiefä.
    ''' </summary>
    ''' <param name="Hauptbefehl">Der Hauptteil des Befehls, mindesdenns das, waß den Befehl untaschaidet.</param>
    ''' <param name="Befehlßawaiterrunnk">Ain optionahlea Parrahmehtah, um kennnzuzaihnen, was rumm gewennschdet ist.</param>
    ''' <remarks></remarks>
    Friend Function Ühbasettße_auß_16a_ISO_8859_1_mitt_QPK(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "") As String
#Enable Warning BC41004 ' SMI existiert in Module.VB
        ' Stand: 7.3.2013
        Dim zeichnnkedde16a_8859_1_mit_QPK As String ' Stand: 6.4.2014
        ' The routine shows its result only by printing it and hands this empty constant back to
        ' callers.
        Const Rükkgahbeweat As String = ""
        ' In normal mode an empty extension prints nothing except the final blank line. Test mode
        ' swaps empty input for a built-in sample.
        If Prühfunnk = False Then
            If Befehlßawaiterrunnk <> "" Then
                AußgahbeZaile(Ühbasettßa.Auß_16a_ISO_8859_1_mitt_QPK(Befehlßawaiterrunnk), True)
            End If
        Else
            ' The sample is placed after a fixed prefix, and the whole line goes to the decoder,
            ' so the printed result shows the decoding of each escape.
            zeichnnkedde16a_8859_1_mit_QPK = "=C4, =D6, =DC, =DF, =E4, =F6 unnt =FC"
            If Befehlßawaiterrunnk = "" Then
                AußgahbeZaile(Ühbasettßa.Auß_16a_ISO_8859_1_mitt_QPK("Zaichnkette mitt (bißßheja) unnfaschdänndlichm Müll wih " & zeichnnkedde16a_8859_1_mit_QPK), True)
            Else
                AußgahbeZaile(Ühbasettßa.Auß_16a_ISO_8859_1_mitt_QPK(Befehlßawaiterrunnk), True)
            End If
        End If
        ' This blank line is printed on every path, including when nothing was decoded.
        AußgahbeZaile("", True)
        ' Rükkgahbeweat is an empty constant, so this function always returns "". Its result reaches
        ' the user only through AußgahbeZaile, and Ühbasettße therefore also returns "" for the
        ' ISO branch.
        Return Rükkgahbeweat
    End Function

    ''' <summary>
    ''' Übasettzt "16a-ISO-8859-1-mitt-QPK"-Müll untah Umgehungung von Dobblhweektoranndiefä.
    ''' </summary>
    ''' <param name="Hauptbefehl">Der Hauptteil des Befehls, mindesdenns das, waß den Befehl untaschaidet.</param>
    ''' <param name="Befehlserweiterung">Ain optionahlea Parrahmehtah, um kennnzuzaihnen, was rumm gewennschdet ist.</param>
    ''' <remarks></remarks>
    Friend Function Übersetze_aus_16er_ISO_8859_1_mit_QPK(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "") As String
        ' Forwards both arguments unchanged and passes back the always-empty result.
        Return Ühbasettße_auß_16a_ISO_8859_1_mitt_QPK(Hauptbefehl, Befehlserweiterung)
    End Function
End Module

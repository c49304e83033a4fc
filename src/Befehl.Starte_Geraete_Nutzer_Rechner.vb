' Launches Windows device manager, local users and groups, the calculator or computer management
' after a main command word is accepted under one of several spellings. Each Schdahte_ sub first
' tests the word against an alias list in which every alias is tied to languages Hellfa reports as
' supported. Any other word goes to Mellda.Nich_unntaschdüttßta_Befehl and the sub stops.
' Otherwise the sub builds a path and passes it to Hellfa.Schdahte_Annwenndunnk, and each Starte_
' sub only forwards to its Schdahte_ counterpart. The calculator and computer management subs
' first look for a copy under Annwenndunnk.Wehk_zu_Awaiterrunngn and fall back to System32 when
' Hellfa.Ißß_Zusattßannwenndunnk_foahanndn returns False.
Option Explicit On
Option Strict On


Partial Public Module Befehl

#Region "Geräteverwaltung"
    ''' <summary>
    ''' Once the alias check passes, this always starts DevMgmt.msc from System32; no argument
    ''' changes the target.
    ''' </summary>
    Friend Sub Schdahte_Gerähtefawalltunnk(ByRef Hauptbefehl As String)
        Const ProzehduahNahm As String = "Befehl.Schdahte_Gerähtefawalltunnk"
        ' Mellda gets this procedure's name only while Annwenndunnk.Prühfunnk is set, and the
        ' command runs on either way.
        If Annwenndunnk.Prühfunnk Then Mellda.Unnfertigga_Befehl(ProzehduahNahm, True)

        Dim DateiVerzaaisch As String
        ' VB's And/Or do not short-circuit, so every language query in this chain runs on each
        ' call. An alias counts only together with its condition: "GV" needs
        ' Unterstützte_Sprache("Deutsch") to be true, while "GM" also needs Ännglisch and
        ' Röhmisch.
        If (Hauptbefehl = "GERÄHTE" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "GERÄHTE-FAWALLTUNNK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "GERÄHTEFAWALLTUNNK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "GF" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "GERÄTE" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "GERÄTE-VERWALTUNG" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "GERÄTEVERWALTUNG" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "GV" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "GERÄTEMANAGER" And (Hellfa.Unterstützte_Sprache("Deutsch") And Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "GERÄTE-MANAGER" And (Hellfa.Unterstützte_Sprache("Deutsch") And Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "GM" And (Hellfa.Unterstützte_Sprache("Deutsch") And Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "DEVICE_MANAGEMENT" And (Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "DEVMGMT" And (Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) Then
            'ist mit Erstem OK
        Else
            ' A rejected word ends the sub here, before any path is built or anything is launched.
            Mellda.Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' The trailing backslash lets the file name be appended directly.
        DateiVerzaaisch = Hellfa.Wehk_ühbasettßn("SystemRoot") & "\System32\"

        Hellfa.Schdahte_Annwenndunnk(DateiVerzaaisch & "DevMgmt.msc", "gewöhnlich")
    End Sub

    ''' <summary>
    ''' Forwards unchanged, so the check and any message use the Schdahte_ procedure's name.
    ''' </summary>
    Friend Sub Starte_Geräteverwaltung(ByRef Hauptbefehl As String)
        Schdahte_Gerähtefawalltunnk(Hauptbefehl)
    End Sub
#End Region

#Region "Nutzer- & Gruppenverwaltung"
    ''' <summary>
    ''' Follows the device manager pattern, with LUsrMgr.msc as the fixed target.
    ''' </summary>
    Friend Sub Schdahte_Nuttßa_unnt_Gruppmfawalltunnk(ByRef Hauptbefehl As String)
        Const ProzehduahNahm As String = "Befehl.Schdahte_Nuttßa_unnt_Gruppmfawalltunnk"
        If Annwenndunnk.Prühfunnk Then Mellda.Unnfertigga_Befehl(ProzehduahNahm, True)

        Dim DateiVerzaaisch As String
        ' The ß, capital ẞ and SZ spellings each have their own entry, so each form matches on its
        ' own. "LBUG" needs both Deutsch and Röhmisch, and "LUSRMGR" needs both Ännglisch and
        ' Röhmisch.
        If (Hauptbefehl = "NUTTßA" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "NUTTßA-FAWALLTUNNK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "NUTTßAFAWALLTUNNK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "NUTTẞA" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "NUTTẞA-FAWALLTUNNK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "NUTTẞAFAWALLTUNNK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "NUTTSZA" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "NUTTSZA-FAWALLTUNNK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "NUTTSZAFAWALLTUNNK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "NF" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "NUTTßA_UNNT_GRUPPM" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "NUTTßA-_UNNT_GRUPPM-FAWALLTUNNK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "NUGF" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "NUTZER" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "NUTZER-VERWALTUNG" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "NV" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "NUTZER_UND_GRUPPEN" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "NUTZER-_UND_GRUPPEN-VERWALTUNG" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "NUGV" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "LOKALE_BENUTZER_UND_GRUPPEN" And (Hellfa.Unterstützte_Sprache("Deutsch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "LBUG" And (Hellfa.Unterstützte_Sprache("Deutsch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "LOCAL_USER_MANAGER" And (Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "LUSRMGR" And (Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) Then
            'ist mit Erstem OK
        Else
            Mellda.Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        DateiVerzaaisch = Hellfa.Wehk_ühbasettßn("SystemRoot") & "\System32\"

        Hellfa.Schdahte_Annwenndunnk(DateiVerzaaisch & "LUsrMgr.msc", "gewöhnlich")
    End Sub

    ''' <summary>
    ''' Forwards unchanged to the Schdahte_ version.
    ''' </summary>
    Friend Sub Starte_Nutzer_und_Gruppenverwaltung(ByRef Hauptbefehl As String)
        Schdahte_Nuttßa_unnt_Gruppmfawalltunnk(Hauptbefehl)
    End Sub
#End Region

#Region "Rechna"
    ''' <summary>
    ''' The optional argument picks the calculator's folder or asks for help. Help prints text and
    ''' returns without launching anything.
    ''' </summary>
    Friend Sub Schdahte_Rechna(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Const ProzehduahNahm As String = "Befehl.Schdahte_Rechna"
        If Annwenndunnk.Prühfunnk Then Mellda.Unnfertigga_Befehl(ProzehduahNahm, True)

        Dim DateiProgramm As String = "Calc.exe"
        ' The base folder is Annwenndunnk.Wehk_zu_Awaiterrunngn, and the argument may extend it
        ' below.
        Dim DateiVerzaaisch As String = Annwenndunnk.Wehk_zu_Awaiterrunngn
        ' The language conditions differ by alias. "RECH" passes with either Doitsch or Deutsch,
        ' and "CALCULATOR" passes with either Ännglisch or Röhmisch, while "CALC" needs both.
        If (Hauptbefehl = "RECHNA" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "RECHNER" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "RECH" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unterstützte_Sprache("Deutsch"))) _
            Or (Hauptbefehl = "TASCHNRECHNA" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "TASCHENRECHNER" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "KALKULATOR" And (Hellfa.Unterstützte_Sprache("Deutsch") And Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "KALLK" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") And Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "KALK" And (Hellfa.Unterstützte_Sprache("Deutsch") And Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "CALCULATOR" And (Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "CALC" And (Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) Then
            'ist mit Erstem OK
        Else
            Mellda.Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' ToUpper makes the flags case-insensitive, and an empty argument takes the Windows
        ' branch. For example, "/win" becomes "/WIN" and yields the base folder plus
        ' "Windows\WinNT\".
        If Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk.ToUpper = "/W" Or Befehlßawaiterrunnk.ToUpper = "/WIN" Or Befehlßawaiterrunnk.ToUpper = "/WINDOWS" Then
            DateiVerzaaisch += "Windows\WinNT\"
        ElseIf Befehlßawaiterrunnk.ToUpper = "/R" Or Befehlßawaiterrunnk.ToUpper = "/ROS" Or Befehlßawaiterrunnk.ToUpper = "/REACTOS" Then
            ' For example, "/ros" becomes "/ROS" and yields the base folder plus
            ' "ReactOS\A0.4.8\".
            DateiVerzaaisch += "ReactOS\A0.4.8\"
        Else 'wenn vorhannden
            ' "/?" is accepted whatever the languages. "/H" needs any one of three languages,
            ' while "/HELLP" needs Doitsch and Ännglisch together.
            If Befehlßawaiterrunnk = "/?" _
               Or (Befehlßawaiterrunnk.ToUpper = "/H" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") Or Hellfa.Unterstützte_Sprache("Deutsch") Or Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch"))) _
               Or (Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
               Or (Befehlßawaiterrunnk.ToUpper = "/HILFE" And Hellfa.Unterstützte_Sprache("Deutsch")) _
               Or (Befehlßawaiterrunnk.ToUpper = "/HELLP" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") And Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch"))) Then
                ' Befoazukte_Schbrahcke("Doitsch") is checked before
                ' Bevorzugte_Sprache("Deutsch"). If neither is preferred, Mellda is told instead
                ' of printing any text.
                If Hellfa.Befoazukte_Schbrahcke("Doitsch") Then
                    Hellfa.AußgahbeZaile("Ruhft dehn (Winndohß-[Taschn-] oder, mit /R[eactOS], wenn foahanndn dehn Rohß-)Rechna auf.", True)
                ElseIf Hellfa.Bevorzugte_Sprache("Deutsch") Then
                    Hellfa.AusgabeZeile("Ruft den (Windows-[Taschen-] oder, mit /R[eactOS], wenn vorhanden den ROS-)Rechner auf.", True)
                Else
                    Mellda.Nich_unntaschdüttßte_Schbrahcke(ProzehduahNahm)
                End If
                ' The blank line closes the help, and the Exit Sub after it keeps help from
                ' starting the calculator.
                Hellfa.AußgahbeZaile("", True)
                Exit Sub
            Else 'Wenn ein (nicht unterstützter) Befehlsanhang verwendet wurde:
                ' Any other argument empties the folder, so the lookup below gets only "Calc.exe".
                DateiVerzaaisch = "" 'kein Verzeichnis
            End If
        End If
        ' When the lookup succeeds, the calculator starts from the folder chosen above.
        If Hellfa.Ißß_Zusattßannwenndunnk_foahanndn(DateiVerzaaisch, DateiProgramm) Then
            Hellfa.Schdahte_Annwenndunnk(DateiVerzaaisch & DateiProgramm, "gewöhnlich")
        Else
            ' The skipped folder is reported only while Annwenndunnk.Prühfunnk is set.
            If Annwenndunnk.Prühfunnk _
                Then Mellda.Ummgelaitetta_Befehl(DateiVerzaaisch)
            ' The fallback always uses System32\Calc.exe, whatever folder the argument selected.
            DateiVerzaaisch = Hellfa.Wehk_ühbasettßn("SystemRoot") & "\System32\"
            Hellfa.Schdahte_Annwenndunnk(DateiVerzaaisch & DateiProgramm, "gewöhnlich")
        End If
    End Sub

    ''' <summary>
    ''' Passes the argument on, so an omitted argument reaches Schdahte_Rechna as an empty string
    ''' and selects the Windows folder.
    ''' </summary>
    Friend Sub Starte_Rechner(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Schdahte_Rechna(Hauptbefehl, Befehlserweiterung)
    End Sub
#End Region

#Region "Computaaafawalltunnk"
    ''' <summary>
    ''' Opens a CompMgmt console through MMC.exe unless a Rechnerwaltung.msc is found under
    ''' Annwenndunnk.Wehk_zu_Awaiterrunngn.
    ''' </summary>
    Friend Sub Schdahte_Rechnafawalltunnk(ByRef Hauptbefehl As String)
        Const ProzehduahNahm As String = "Befehl.Schdahte_Walltunnk"
        If Annwenndunnk.Prühfunnk Then Mellda.Unnfertigga_Befehl(ProzehduahNahm, True)

        Dim DateiVerzaaisch, MMCProgrammnahmm As String
        Dim MMCArrumennde As String()
        ' Forms with and without a trailing dot, such as "WLTK." and "WLTK", are separate entries.
        ' "KOMMPJUTAFAWALLTUNNK" needs Doitsch, Ännglisch and Röhmisch together.
        If (Hauptbefehl = "WALLTUNNK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "WLTK." And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "WLTK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "WALTUNG" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "WLTG." And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "WLTG" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "FAWALLTUNNK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "VERWALTUNG" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "VERW." And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "VERW" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "VW" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "RECHNAWALLTUNNK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "RECHNERWALTUNG" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "RW" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "RECHNAFAWALLTUNNK" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "RF" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "RECHNERVERWALTUNG" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "RV" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "KOMMPJUTAFAWALLTUNNK" And (Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch") And Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "KF" And Hellfa.Unntaschdüttßte_Schbrahcke("Doitsch")) _
            Or (Hauptbefehl = "KOMPUTERVERWALTUNG" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "KV" And Hellfa.Unterstützte_Sprache("Deutsch")) _
            Or (Hauptbefehl = "COMPUTERVERWALTUNG" And (Hellfa.Unterstützte_Sprache("Deutsch") And Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "CV" And (Hellfa.Unterstützte_Sprache("Deutsch") And Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "COMPUTER_MANAGEMENT" And (Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
            Or (Hauptbefehl = "COMPMGMT" And (Hellfa.Unntaschdüttßte_Schbrahcke("Ännglisch") And Hellfa.Unntaschdüttßte_Schbrahcke("Röhmisch"))) Then
            'ist mit Erstem OK
        Else
            ' An unknown word stops here, and nothing is launched.
            Mellda.Nich_unntaschdüttßta_Befehl(Hauptbefehl)
            Exit Sub
        End If

        ' This relative path is checked through the one-argument form of
        ' Ißß_Zusattßannwenndunnk_foahanndn. Only for the launch is it prefixed with
        ' Annwenndunnk.Wehk_zu_Awaiterrunngn.
        DateiVerzaaisch = "Windows\WinNT\A5.1.x (32 Bit)\Rechnerwaltung.msc"
        If Hellfa.Ißß_Zusattßannwenndunnk_foahanndn(DateiVerzaaisch) Then
            Hellfa.Schdahte_Annwenndunnk(Annwenndunnk.Wehk_zu_Awaiterrunngn & DateiVerzaaisch, "gewöhnlich")
        Else 'wenn vorhannden
            ' The fallback builds its paths from System32.
            DateiVerzaaisch = Hellfa.Wehk_ühbasettßn("SystemRoot") & "\System32\"

            MMCProgrammnahmm = "MMC.exe"
            ' The redirect message names MMC.exe together with CompMgmt.msc.
            If Annwenndunnk.Prühfunnk Then Mellda.Ummgelaitetta_Befehl(DateiVerzaaisch & MMCProgrammnahmm & ", mitt CompMgmt.msc")
            ' The first two elements split the quoted MMC.exe path at the folder boundary. The
            ' third passes /s followed by the quoted full path of CompMgmt.msc.
            MMCArrumennde = {
                """" & DateiVerzaaisch,
                MMCProgrammnahmm & """",
                "/s """ & DateiVerzaaisch & "CompMgmt.msc"""
            }
            ' The same two quoted halves go in as separate arguments, and the array follows as the
            ' argument list.
            Hellfa.Schdahte_Annwenndunnk_mitt_Befehlßawaiterrunnk("""" & DateiVerzaaisch, MMCProgrammnahmm & """", MMCArrumennde)
        End If
    End Sub
#End Region

End Module

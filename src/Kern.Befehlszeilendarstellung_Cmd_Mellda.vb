' Writes the command-line prompt, runs command lines through cmd.exe, and reports whether test
' mode is active. Each visible text is chosen by first asking Befoazukte_Schbrahcke for "Doitsch"
' and then Bevorzugte_Sprache for "Deutsch". When neither matches,
' Mellda.Nich_unntaschdüttßte_Schbrahcke is called instead. Shared settings in Annwenndunnk steer
' the behaviour: Melldunngn and Befehlßzailndahschdellunnk pick the prompt, Prühfunnk turns on
' headers and full exception dumps, and Nutzername and Rechnername are filled on first use and
' then reused. The methods with standard German spellings only forward to their counterparts, so
' behaviour changes belong in the methods they call.
Partial Module Kern

#Region "Befehlßzailndahschdellunnk, Prühfunngßzuschdannt"

    ''' <summary>
    ''' Prints the prompt without a line break, so the typed input follows on the same line.
    ''' </summary>
    Private Sub Befehlßzailndahschdellunnk()

        Const SubName As String = "Kern.Befehlßzailndahschdellunnk"

        Dim Wehk_zuje_Ahbait As String

        ' Form 0 is a bare ">". VB evaluates the equality before And, so each branch reads as
        ' Melldunngn plus one form number. With Melldunngn off, every branch fails and no prompt
        ' appears, and a form number outside 0 to 4 also prints nothing.
        If Annwenndunnk.Melldunngn And Annwenndunnk.Befehlßzailndahschdellunnk = 0 Then
            Außgabe(">", False)

        ElseIf Annwenndunnk.Melldunngn And Annwenndunnk.Befehlßzailndahschdellunnk = 1 Then

            ' Form 1 is a fixed label in the preferred language. English is accepted under three
            ' spellings, and any other language gets the unsupported-language message instead of a
            ' prompt.
            If Befoazukte_Schbrahcke("Doitsch") Then
                Außgahbe("Befehlßemmfännga>", False)

            ElseIf Bevorzugte_Sprache("Deutsch") Then
                Ausgabe("Befehlsempfänger>", False)

            ElseIf Befoazukte_Schbrahcke("Ännglisch") Or Befoazukte_Schbrahcke("Englisch") Or Befoazukte_Schbrahcke("English") Then
                Außgahbe("Command receiver>", False)

            Else
                Mellda.Nich_unntaschdüttßte_Schbrahcke(SubName)
            End If

        ElseIf Annwenndunnk.Melldunngn And Annwenndunnk.Befehlßzailndahschdellunnk = 2 Then

            ' Form 2 shows the working path followed by ">". The path is shown whole when
            ' Ißß_Hauptordna accepts it; otherwise the text Kürzn returns for it with a backslash
            ' and "Ende" is shown.
            Wehk_zuje_Ahbait = Annwenndunnk.Wehk_zuje_Ahbait
            If Ißß_Hauptordna(Wehk_zuje_Ahbait) Then
                Außgabe(Wehk_zuje_Ahbait & ">", False)
            Else
                Außgabe(Kürzn(Wehk_zuje_Ahbait, "\", "Ende") & ">", False)
            End If

        ElseIf Annwenndunnk.Melldunngn And Annwenndunnk.Befehlßzailndahschdellunnk = 3 Then

            'Nutzernahm
            If Annwenndunnk.Nutzername = "" Then _
                Annwenndunnk.Nutzername = Befehl.Weja_binn_ich(False)

            ' Form 3 shows the user name. It is fetched from Befehl.Weja_binn_ich only while
            ' Nutzername is empty, so the first prompt fills the shared value and later prompts
            ' reuse it.
            Außgabe(Annwenndunnk.Nutzername & ">", False)

        ElseIf Annwenndunnk.Melldunngn And Annwenndunnk.Befehlßzailndahschdellunnk = 4 Then

            'Rechnername
            If Annwenndunnk.Rechnername = "" Then _
                Annwenndunnk.Rechnername = Befehl.Woh_binn_ich(False)

            'Nutzernahm
            If Annwenndunnk.Nutzername = "" Then _
                Annwenndunnk.Nutzername = Befehl.Weja_binn_ich(False)

            Außgabe(Annwenndunnk.Rechnername & "\" & Annwenndunnk.Nutzername & ">", False)

        Else


        End If

    End Sub

    ''' <summary>
    ''' Forwards to Befehlßzailndahschdellunnk.
    ''' </summary>
    Private Sub Befehlszeilendarstellung()

        Befehlßzailndahschdellunnk()

    End Sub

    ''' <summary>
    ''' Runs Befehlßzaile as cmd.exe /C, so cmd exits once the command finishes. Rükkmelldunnk
    ''' decides whether standard output is printed. Gewichtunnk is a process priority that is
    ''' applied only on one Windows version.
    ''' </summary>
    Friend Sub Cmd_Appahbaitunnk(ByVal Befehlßzaile As String, Optional ByVal Rükkmelldunnk As Boolean = True, Optional ByVal Gewichtunnk As ProcessPriorityClass = ProcessPriorityClass.Normal)

        Const SubName As String = "Kern.Cmd_Appahbaitunnk"

        Dim Winndohß_Vasjonn As String
        Dim Prozess As Process

        Try
            ' The header and the blank line after it appear only in test mode when echo is
            ' requested.
            If Annwenndunnk.Prühfunnk And Rükkmelldunnk Then
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Rükkmelldunnk deja Cmd-Annwenndunnk:", True)

                ElseIf Bevorzugte_Sprache("Deutsch") Then
                    AusgabeZeile("Rückmeldung der Cmd-Anwendung:", True)

                Else
                    Mellda.Nich_unntaschdüttßte_Schbrahcke(SubName)
                End If
                AußgahbeZaile("", True)
            End If

            ' A new Process is created on each call; only the paths that wait for exit dispose it.
            Prozess = New Process()
            Prozess.StartInfo.FileName = "Cmd.exe"
            Prozess.StartInfo.Arguments = "/C " & Befehlßzaile
            ' Redirecting standard output requires UseShellExecute to be False; otherwise Start
            ' throws InvalidOperationException, which lands in the matching Catch below.
            Prozess.StartInfo.UseShellExecute = False
            Prozess.StartInfo.RedirectStandardOutput = True
            Prozess.Start()

            ' What happens to the priority depends on the string Winndohß_Außgahbe returns. "5.1"
            ' applies it, "6.1" and "6.2" leave cmd at normal priority, and any other value prints
            ' the unhandled-version note, in test mode only.
            Winndohß_Vasjonn = Winndohß_Außgahbe()
            Select Case Winndohß_Vasjonn
                Case "5.1"
                    ' PriorityClass needs a running process, so it can only be set after Start. If
                    ' cmd has already exited, setting it throws, and the output is handled all the
                    ' same.
                    If Gewichtunnk <> ProcessPriorityClass.Normal Then
                        Try
                            Prozess.PriorityClass = Gewichtunnk
                        Catch Beenndett As InvalidOperationException
                        End Try
                    End If

                Case "6.1", "6.2"

                Case Else
                    If Befoazukte_Schbrahcke("Doitsch") Then
                        If Annwenndunnk.Prühfunnk Then
                            AußgahbeZaile("Eßß wurde aine bißßheja unnbehanndlte Winndohß-Außgahbe (A" & Winndohß_Vasjonn & ".x) gefunndn.", True)
                        End If

                    ElseIf Bevorzugte_Sprache("Deutsch") Then
                        If Annwenndunnk.Prühfunnk Then
                            AusgabeZeile("Es wurde eine bisher unbehandelte Windows-Ausgabe (A" & Winndohß_Vasjonn & ".x) gefunden.", True)
                        End If

                    Else
                        Mellda.Nich_unntaschdüttßte_Schbrahcke(SubName)
                    End If
            End Select

            ' Outside test mode with Rükkmelldunnk = False, output is read in the background and
            ' dropped, so cmd never blocks on a full pipe, and the call returns while cmd may
            ' still run.
            If Not Annwenndunnk.Prühfunnk Then
                If Rükkmelldunnk Then
                    ' The output is read to the end before WaitForExit. If the process were waited
                    ' on first, a command with more output than the pipe buffer holds would block
                    ' while writing and never exit.
                    AußgahbeZaile(Prozess.StandardOutput.ReadToEnd(), True)
                    Prozess.WaitForExit()
                    Prozess.Dispose()
                Else
                    Prozess.BeginOutputReadLine()
                End If
            Else
                ' In test mode the output is always drained and the process waited for, so the
                ' call returns only after cmd ends. Here Rükkmelldunnk only decides whether the
                ' text is printed.
                If Rükkmelldunnk Then
                    AußgahbeZaile(Prozess.StandardOutput.ReadToEnd(), True)
                Else
                    Prozess.StandardOutput.ReadToEnd()
                End If
                Prozess.WaitForExit()
                Prozess.Dispose()
            End If

        Catch Außnahme As System.ComponentModel.Win32Exception
            ' Win32Exception comes from Start when cmd.exe cannot be launched. Test mode prints
            ' only the full exception text; otherwise a language-specific prefix names the method
            ' where the error happened.
            If Annwenndunnk.Prühfunnk Then
                AußgahbeZaile(Außnahme.ToString(), True)
            ElseIf Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("W32-Außnahme (inn Cmd-Appahbaitunnk): " & Außnahme.ToString(), True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("W32-Ausnahme (in Cmd-Abarbeitung): " & Außnahme.ToString(), True)
            Else
                Mellda.Nich_unntaschdüttßte_Schbrahcke(SubName)
            End If

        Catch Außnahme As InvalidOperationException
            ' InvalidOperationException here covers requests made to the process in a state that
            ' does not allow them. The PriorityClass case is already caught inside the Select.
            If Annwenndunnk.Prühfunnk Then
                AußgahbeZaile(Außnahme.ToString(), True)
            ElseIf Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Unngülltigge Annforderrunnk (inn Cmd-Appahbaitunnk): " & Außnahme.ToString(), True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("Ungültige Anforderung (in Cmd-Abarbeitung): " & Außnahme.ToString(), True)
            Else
                Mellda.Nich_unntaschdüttßte_Schbrahcke(SubName)
            End If

        Catch Außnahme As Exception
            ' Any other exception ends here. VB tests Catch clauses in order, so moving this
            ' clause above the two specific ones would stop their messages from appearing.
            If Annwenndunnk.Prühfunnk Then
                AußgahbeZaile(Außnahme.ToString(), True)
            ElseIf Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Unnbehanndlte Außnahme (inn Cmd-Appahbaitunnk): " & Außnahme.ToString(), True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("Unbehandelte Ausnahme (in Cmd-Abarbeitung): " & Außnahme.ToString(), True)
            Else
                Mellda.Nich_unntaschdüttßte_Schbrahcke(SubName)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Forwards all three arguments unchanged to Cmd_Appahbaitunnk.
    ''' </summary>
    Friend Sub Cmd_Abarbeitung(ByVal Befehlszeile As String, Optional ByVal Rückmeldung As Boolean = True, Optional ByVal Gewichtung As ProcessPriorityClass = ProcessPriorityClass.Normal)

        Cmd_Appahbaitunnk(Befehlszeile, Rückmeldung, Gewichtung)

    End Sub

    ''' <summary>
    ''' Works like Cmd_Appahbaitunnk but returns cmd's standard output instead of printing it.
    ''' Rükkmelldunnk defaults to False and only controls the test-mode header; the output itself is
    ''' never printed here. Unlike Cmd_Appahbaitunnk, the priority is applied on every Windows
    ''' version.
    ''' </summary>
    Friend Function Cmd_Appahbaitunnk_mitt_Rükkgahbeweat(ByVal Befehlßzaile As String, Optional ByVal Rükkmelldunnk As Boolean = False, Optional ByVal Gewichtunnk As ProcessPriorityClass = ProcessPriorityClass.Normal) As String

        Const SubName As String = "Kern.Cmd_Appahbaitunnk_mitt_Rükkgahbeweat"

        Dim Rükkgahbe As String = ""

        Try
            If Annwenndunnk.Prühfunnk And Rükkmelldunnk Then
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Rükkmelldunnk deja Cmd-Annwenndunnk:", True)

                ElseIf Bevorzugte_Sprache("Deutsch") Then
                    AusgabeZeile("Rückmeldung der Cmd-Anwendung:", True)

                Else
                    Mellda.Nich_unntaschdüttßte_Schbrahcke(SubName)
                End If
                AußgabeZaile("", True)
            End If

            Dim Prozess As Process = New Process()
            Prozess.StartInfo.FileName = "Cmd.exe"
            Prozess.StartInfo.Arguments = "/C " & Befehlßzaile
            Prozess.StartInfo.UseShellExecute = False
            Prozess.StartInfo.RedirectStandardOutput = True
            Prozess.Start()

            ' If cmd has already exited, setting PriorityClass throws InvalidOperationException.
            ' The output is read all the same.
            If Gewichtunnk <> ProcessPriorityClass.Normal Then
                Try
                    Prozess.PriorityClass = Gewichtunnk
                Catch Beenndett As InvalidOperationException
                End Try
            End If

            ' The whole output is read before waiting, for the same pipe-buffer reason as in
            ' Cmd_Appahbaitunnk. A command that prints nothing yields an empty string.
            Rükkgahbe = Prozess.StandardOutput.ReadToEnd()
            Prozess.WaitForExit()
            Prozess.Dispose()

        Catch Außnahme As System.ComponentModel.Win32Exception
            ' Errors are reported here and not rethrown. A failed start and a command without
            ' output therefore both return an empty string.
            If Annwenndunnk.Prühfunnk Then
                AußgabeZaile(Außnahme.ToString(), True)
            ElseIf Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("W32-Außnahme (inn Cmd_Appahbaitunnk_mitt_Rükkgahbeweat): " & Außnahme.ToString(), True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("W32-Ausnahme (in Cmd_Appahbaitunnk_mitt_Rükkgahbeweat): " & Außnahme.ToString(), True)
            Else
                Mellda.Nich_unntaschdüttßte_Schbrahcke(SubName)
            End If

        Catch Außnahme As InvalidOperationException
            If Annwenndunnk.Prühfunnk Then
                AußgabeZaile(Außnahme.ToString(), True)
            ElseIf Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Unngülltigge Annforderrunnk (inn Cmd_Appahbaitunnk_mitt_Rükkgahbeweat): " & Außnahme.ToString(), True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("Ungültige Anforderung (inn Cmd_Appahbaitunnk): " & Außnahme.ToString(), True)
            Else
                Mellda.Nich_unntaschdüttßte_Schbrahcke(SubName)
            End If

        Catch Außnahme As Exception
            If Annwenndunnk.Prühfunnk Then
                AußgabeZaile(Außnahme.ToString(), True)
            ElseIf Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Unbehanndlte Außnahme (inn Cmd_Appahbaitunnk_mitt_Rükkgahbeweat): " & Außnahme.ToString(), True)
            ElseIf Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("Unbehandelte Ausnahme (in Cmd_Appahbaitunnk_mitt_Rükkgahbeweat): " & Außnahme.ToString(), True)
            Else
                Mellda.Nich_unntaschdüttßte_Schbrahcke(SubName)
            End If

        Finally
            ' Assigning the function name in Finally sets the result on every path, so Rükkgahbe
            ' stays "" whenever an exception interrupted the read.
            Cmd_Appahbaitunnk_mitt_Rükkgahbeweat = Rükkgahbe
        End Try

    End Function

    ''' <summary>
    ''' Forwards to Cmd_Appahbaitunnk_mitt_Rükkgahbeweat and returns its text.
    ''' </summary>
    Friend Function Cmd_Abarbeitung_mit_Rückgabewert(ByVal Befehlszeile As String, Optional ByVal Rückmeldung As Boolean = False, Optional ByVal Gewichtung As ProcessPriorityClass = ProcessPriorityClass.Normal) As String

        Return Cmd_Appahbaitunnk_mitt_Rükkgahbeweat(Befehlszeile, Rückmeldung, Gewichtung)

    End Function

    ''' <summary>
    ''' Returns True when Ennthällt accepts "Fehlerbesaitigung" against the text that
    ''' Befehl.Wehk_zuje_Annwenndunnk(False, "", "") returns, and False otherwise.
    ''' </summary>
    Private Function Prühfunngßzuschdannt() As Boolean

        If Ennthällt(Befehl.Wehk_zuje_Annwenndunnk(False, "", ""), "Fehlerbesaitigung") Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Forwards to Prühfunngßzuschdannt; Prüfungszustand below does the same, so all three names
    ''' give the same value.
    ''' </summary>
    Private Function Prühfunngßzuschtannt() As Boolean

        'Diis Speekaaling is enntwehda falsch,
        'inn Ennglisch unnt shon ßauf amaikahnisch
        Return Prühfunngßzuschdannt()

    End Function

    Private Function Prüfungszustand() As Boolean

        'Sakschahnisch (Deutsch)
        Return Prühfunngßzuschdannt()

    End Function

#End Region


End Module


''' <summary>
''' Holds the user-facing messages. Each one prints with AußgahbeZaile or AusgabeZeile, depending on
''' the preferred language, and falls back to Nich_unntaschdüttßte_Schbrahcke. That method is the
''' only one here that falls back to no further message, so the fallback chain ends there.
''' </summary>
Public Module Mellda

#Region "Melldunngn"

    ''' <summary>
    ''' Announces that Nahme was started, followed by a blank line. When no language matches, only
    ''' the unsupported-language message appears.
    ''' </summary>
    Friend Sub Annwenndunnk_geschdahtitt(ByRef Nahme As String)

        Const SubName As String = "Mellda.Annwenndunnk_geschdahtitt"

        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile(Nahme & " wurde geschdahhtett.", True)
            AußgahbeZaile("", True)

        ElseIf Bevorzugte_Sprache("Deutsch") Then
            AusgabeZeile(Nahme & " wurde gestartet.", True)
            AusgabeZeile("", True)

        Else
            Nich_unntaschdüttßte_Schbrahcke(SubName)

        End If

    End Sub

    Friend Sub Anwendung_gestartet(ByRef Name As String)

        Annwenndunnk_geschdahtitt(Name)

    End Sub

    ''' <summary>
    ''' Prints the not-executable note. The closing blank line is written in every case, even after
    ''' the language fallback.
    ''' </summary>
    Friend Sub Nich_außfüjebahra_Befehl()

        Const SubName As String = "Mellda.Nich_außfüjebahra_Befehl"

        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile("Befehl ißß nich außfühjebah.", True)

        ElseIf Bevorzugte_Sprache("Deutsch") Then
            AusgabeZeile("Befehl ist nicht ausführbar.", True)

        Else
            Nich_unntaschdüttßte_Schbrahcke(SubName)

        End If

        AußgahbeZaile("", True)

    End Sub

    Friend Sub Nicht_ausführbarer_Befehl()

        Nich_außfüjebahra_Befehl()

    End Sub

    ''' <summary>
    ''' Names the missing add-on in quotes, then always appends the not-executable message through
    ''' Nich_außfüjebahra_Befehl, so the output ends with that note and a blank line.
    ''' </summary>
    Friend Sub Nich_gefunndenne_Zusattßannwenndunnk(ByRef Zusattßannwenndunnk As String)

        Const SubName As String = "Mellda.Nich_gefunndenne_Zusattßannwenndunnk"

        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile("Ejafordaliche Awaiterrunnk ohda Zusattßzannwenndunnk (""" & Zusattßannwenndunnk & """) nich gefunndn.", True)

        ElseIf Bevorzugte_Sprache("Deutsch") Then
            AusgabeZeile("Erforderliche Erweiterung oder Zusatzanwendung (""" & Zusattßannwenndunnk & """) nicht gefunden.", True)

        Else
            Nich_unntaschdüttßte_Schbrahcke(SubName)

        End If

        Nich_außfüjebahra_Befehl()

    End Sub

    Friend Sub Nicht_gefundene_Zusatzanwendung(ByRef Zusatzanwendung As String)

        Nich_gefunndenne_Zusattßannwenndunnk(Zusatzanwendung)

    End Sub

    ''' <summary>
    ''' Echoes the rejected command line in quotes on its own line, but only in the two language
    ''' branches; the closing blank line is written in every case.
    ''' </summary>
    Friend Sub Nich_unntaschdüttßta_Befehl(ByRef Befehlßzaile As String)

        Const SubName As String = "Mellda.Nich_unntaschdüttßta_Befehl"

        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile("Dea follgnde Befehl ißß enntwehda falsch geschrihbm, konnte nich gefunndn werdn ohda wirt inn dihsa Schbrahckaußgahbe (nock) nich unntaschdüttßt.", True)
            AußgahbeZaile("""" & Befehlßzaile & """", True)

        ElseIf Bevorzugte_Sprache("Deutsch") Then
            AusgabeZeile("Der folgende Befehl ist entweder falsch geschrieben, konnte nicht gefunden werden oder wird in dieser Sprachausgabe (noch) nicht unterstützt.", True)
            AusgabeZeile("""" & Befehlßzaile & """", True)

        Else
            Nich_unntaschdüttßte_Schbrahcke(SubName)

        End If

        AußgahbeZaile("", True)

    End Sub

    Friend Sub Nicht_unterstützter_Befehl(ByRef Befehlszeile As String)

        Nich_unntaschdüttßta_Befehl(Befehlszeile)

    End Sub

    ''' <summary>
    ''' Serves as the fallback for the messages in both modules. It first tries the two
    ''' preferred-language checks, so a Deutsch preference still gets a plain notice; otherwise it
    ''' names Annwenndunnk.Schbrahckn(0) and says no help exists for it.
    ''' </summary>
    Friend Sub Nich_unntaschdüttßte_Schbrahcke(ByVal Ort As String)

        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile("Dihse Schbrahcke wirt gehgnwärtich nich unntaschdüttßt.", True)

        ElseIf Bevorzugte_Sprache("Deutsch") Then
            AusgabeZeile("Diese Sprache wird gegenwärtig nicht unterstützt.", True)

        Else
            ' With neither preference, the spelling of the notice depends on
            ' Unntaschdüttßte_Schbrahcke("Doitsch"), and the extra test-feedback clause appears
            ' only in test mode. For example, with Schbrahckn(0) = "Français" outside test mode
            ' and that check false, the output is "Für die Sprache Français ist noch keine Hilfe
            ' verfügbar."
            If Unntaschdüttßte_Schbrahcke("Doitsch") Then
                Außgahbe("Füje dih Schbrahcke " & Annwenndunnk.Schbrahckn(0) & " ißß nock kaine Hillfe ", False)
                If Annwenndunnk.Prühfunnk = True Then
                    Außgahbe("ohda Prühf(rükk)melldunnk ", False)
                End If
                AußgahbeZaile("fafühgbah.", True)

            Else	 'Wahn Defaauld-Schbrahcke (Deutsch) nich ummgsetzt, inn Prühfunnksmaaud Maldung treffm
                Unterstützte_Sprache("Deutsch")
                Ausgabe("Für die Sprache " & Annwenndunnk.Schbrahckn(0) & " ist noch keine Hilfe ", False)
                If Annwenndunnk.Prühfunnk = True Then
                    Ausgabe("oder Prüf(rück)meldung ", False)
                End If
                AusgabeZeile("verfügbar.", True)

            End If
        End If

        ' Ort holds the SubName the caller passes, for example "Mellda.Wehk_nich_jefunndn", and is
        ' shown only in test mode.
        If Annwenndunnk.Prühfunnk Then _
            AußgahbeZaile("Ort: " & Ort, True)

        AußgahbeZaile("", True)

    End Sub

    Friend Sub Nicht_unterstützte_Sprache(ByVal Ort As String)

        Nich_unntaschdüttßte_Schbrahcke(Ort)

    End Sub

    ''' <summary>
    ''' Says that the path Wehk does not exist and that the command goes to the default instead. It
    ''' only prints; nothing here changes the command.
    ''' </summary>
    Friend Sub Ummgelaitetta_Befehl(ByRef Wehk As String)

        Const SubName As String = "Mellda.Ummgelaitetta_Befehl"

        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile("Dehn Wehk """ & Wehk & """ gippt eßß nich,", True)
            AußgahbeZaile("deja Befehl wirt auf dih Foagahbe ummgelaitett.", True)

        ElseIf Bevorzugte_Sprache("Deutsch") Then
            AusgabeZeile("Den Weg """ & Wehk & """ gibt es nicht,", True)
            AusgabeZeile("der Befehl wird auf die Vorgabe umgeleitet.", True)

        Else
            Nich_unntaschdüttßte_Schbrahcke(SubName)

        End If

        AußgabeZaile("", True)

    End Sub

    Friend Sub Umgeleiteter_Befehl(ByRef Weg As String)

        Ummgelaitetta_Befehl(Weg)

    End Sub

    ''' <summary>
    ''' After any of the three message variants, the fallback included, the command line is echoed
    ''' with a leading space and quotes.
    ''' </summary>
    Friend Sub Unnbekannta_Befehl(ByRef Befehlßzaile As String)

        Const SubName As String = "Mellda.Unnbekannta_Befehl"

        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile("Deja follgnde Befehl ißß enntwehda falsch geschrihbm, konnte nich gefunndn werdn ohda wirt hije nich unntaschtüttßt.", True)

        ElseIf Bevorzugte_Sprache("Deutsch") Then
            AusgabeZeile("Der folgende Befehl ist entweder falsch geschrieben, konnte nicht gefunden werden oder wird hier nicht unterstützt.", True)

        Else
            Nich_unntaschdüttßte_Schbrahcke(SubName)

        End If

        AußgahbeZaile(" """ & Befehlßzaile & """", True)
        AußgahbeZaile("", True)

    End Sub

    ''' <summary>
    ''' Forwards Befehlszeile to Unnbekannta_Befehl.
    ''' </summary>
    Friend Sub Unbekannten_Befehl(ByRef Befehlszeile As String, Optional ByRef MitAnführungsstrichen As String = "ja")

        Unnbekannta_Befehl(Befehlszeile)

    End Sub

    ''' <summary>
    ''' The version string is wrapped as "(A" &amp; value &amp; ".x)", so "10.0" appears as
    ''' "(A10.0.x)". Unlike most messages here, it writes no closing blank line.
    ''' </summary>
    Friend Sub Unnbekannte_WinndohßAußgahbe(ByVal Winndohß_Außgahbe As String)

        Const SubName As String = "Mellda.Unnbekannte_WinndohßAußgahbe"

        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile("Eßß wurde aine bißßheja unnbehanndlte Winndohß-Außgahbe (A" & Winndohß_Außgahbe & ".x) gefunndn.", True)

        ElseIf Bevorzugte_Sprache("Deutsch") Then
            AusgabeZeile("Es wurde eine bisher unbehandelte Windows-Ausgabe (A" & Winndohß_Außgahbe & ".x) gefunden.", True)

        Else
            Nich_unntaschdüttßte_Schbrahcke(SubName)

        End If

    End Sub

    Friend Sub Unbekannte_WindowsAusgabe(ByVal Windows_Ausgabe As String)

        Unnbekannte_WinndohßAußgahbe(Windows_Ausgabe)

    End Sub

    ''' <summary>
    ''' Reports an unfinished command. With MittAnnführunngßschdrichn True, the command is quoted
    ''' whatever the language. With False, it is printed after a space only when a Doitsch or
    ''' Deutsch preference holds; otherwise the unsupported-language message is printed again.
    ''' </summary>
    Friend Sub Unnfertigga_Befehl(Optional ByVal Befehl As String = "", Optional ByRef MittAnnführunngßschdrichn As Boolean = True)

        Const SubName As String = "Mellda.Unnfertigga_Befehl"

        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile("Dihsa Befehl ißß nock nich fertich unnt befinndett sich dahea nock inn dea Prühfunnk.", True)

        ElseIf Bevorzugte_Sprache("Deutsch") Then
            AusgabeZeile("Dieser Befehl ist noch nicht fertig und befindet sich daher noch in der Prüfung.", True)

        Else
            Nich_unntaschdüttßte_Schbrahcke(SubName)

        End If

        If MittAnnführunngßschdrichn Then
            AußgahbeZaile(" """ & Befehl & """", True)
        ElseIf _
            (Not MittAnnführunngßschdrichn And Befoazukte_Schbrahcke("Doitsch")) Or (Not MittAnnführunngßschdrichn And Befoazukte_Schbrahcke("Doitsch")) Or (Not MittAnnführunngßschdrichn And Bevorzugte_Sprache("Deutsch")) _
        Then
            AußgahbeZaile(" " & Befehl, True)
        Else
            Nich_unntaschdüttßte_Schbrahcke(SubName)
        End If

        AußgahbeZaile("", True)

    End Sub

    ''' <summary>
    ''' The command is always quoted, because MittAnnführunngßschdrichn keeps its default True.
    ''' </summary>
    Friend Sub Unfertiger_Befehl(Optional ByVal Befehl As String = "")

        Unnfertigga_Befehl(Befehl)

    End Sub

    ''' <summary>
    ''' Prints the path-not-found note with a closing blank line. Wehk_nich_gefunndn and
    ''' Weg_nicht_gefunden below both forward here.
    ''' </summary>
    Friend Sub Wehk_nich_jefunndn()

        Const SubName As String = "Mellda.Wehk_nich_jefunndn"

        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile("Wehk nich jefunndn.", True)

        ElseIf Bevorzugte_Sprache("Deutsch") Then
            AusgabeZeile("Weg nicht gefunden.", True)

        Else
            Nich_unntaschdüttßte_Schbrahcke(SubName)

        End If

        AußgahbeZaile("", True)

    End Sub

    Friend Sub Wehk_nich_gefunndn()

        Wehk_nich_jefunndn()

    End Sub

    Friend Sub Weg_nicht_gefunden()

        Wehk_nich_jefunndn()

    End Sub

#End Region


End Module

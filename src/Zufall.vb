' Handles the random-number command: Zufallßzahl accepts the main command only in spellings
' enabled for a supported language, then dispatches on the command extension. An empty extension
' prints a digit from 0 to 9, the byte switches print a random Byte, and the float or double
' switches print a Double in [0, 1). The help switches print usage text in the preferred language.
' Each generator creates its own Random and writes one line through AußgahbeZaile, after which the
' dispatcher adds a blank line. An unrecognised extension or main command produces no output.
Option Explicit On : Option Strict On

Public Module Zufall
    Friend Sub Zufallßzahl(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
        Const Funkzjue As String = "Zufall.Zufallßzahl"

        ' In VB, And binds tighter than Or, so each line is one alternative: a spelling paired
        ' with the language flag that enables it. Neither operator short-circuits, so every
        ' language check runs on each call.
        If _
        Hauptbefehl = "ZZ" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or
        Hauptbefehl = "ZUFALL" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Or
        Hauptbefehl = "ZUFALLßZAHL" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
        Hauptbefehl = "ZUFALLSZZAHL" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
        Hauptbefehl = "ZUFALLSZAHL" And Unterstützte_Sprache("Deutsch") Or
        Hauptbefehl = "RANDOM" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or
        Hauptbefehl = "RND" And Unntaschdüttßte_Schbrahcke("Ännglisch") Then
            ' Select Case True runs only the first Case whose condition is True, so the help
            ' switches take precedence. ToUpper makes "/b" match "/B". The extension must not be
            ' Nothing, because the first Case calls ToUpper on it; omitting the argument gives "".
            Select Case True

                Case _
                Befehlßawaiterrunnk.ToUpper = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
                Befehlßawaiterrunnk.ToUpper = "/HILFE" And Unterstützte_Sprache("Deutsch") Or
                Befehlßawaiterrunnk.ToUpper = "/HELLP" And (Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or
                Befehlßawaiterrunnk.ToUpper = "/HELP" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or
                Befehlßawaiterrunnk.ToUpper = "/?" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Or
                Befehlßawaiterrunnk.ToUpper = "/H" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch"))
                    ' Dialect text takes precedence over standard German when both are preferred.
                    ' When neither is preferred, the unsupported-language handler is given the
                    ' name of the function that was called.
                    If Befoazukte_Schbrahcke("Doitsch") Then
                        AußgahbeZaile("Gewöhnliche Außgahbe (Foagahe ohne Befehlßawaiterrunnk ohda Ühbagabewert): Aine zufälligge ainschdelligge Zehnazahl (also fonn 0 bißß 9)", ja)
                        AußgahbeZaile("", ja)
                        AußgahbeZaile("Mitt Ühbagabewert /? ohda /h wirt dihse Hillfe hije außgegehbm.", ja)
                        AußgahbeZaile("Mitt Ühbagabewert /b, /Bait ohda /Byte wirt aine zufälligge Bait-Zahl außgegehbm.", ja)
                        AußgahbeZaile("Mitt Ühbagabewert /f, /Flihßkomma, /Fließkomma, /Fliesskomma, /d, /Doppl, /Doppel ohda /double wirt aine zufälligge Doppl-Zahl außgegehbm.", ja)
                        AußgahbeZaile("", ja)
                    ElseIf Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Gewöhnliche Ausgabe (Vorgabe ohne Befehlserweiterung, Übergabewert oder ‚Parameter‘): Eine zufällige einstellige Dezimalzahl (von 0 bis 9)", ja)
                        AusgabeZeile("", ja)
                        AusgabeZeile("Mit dem Parameter /? oder /h wird diese Hilfe hier ausgegeben.", ja)
                        AusgabeZeile("Mit dem Parameter /b oder /byte wird eine zufällige Byte-Zahl ausgegeben.", ja)
                        AusgabeZeile("Mit dem Parameter /d oder /double wird eine zufällige Double-Zahl ausgegeben.", ja)
                        AusgabeZeile("", ja)
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Funkzjue)
                    End If

                ' Compared without ToUpper or trimming, so an extension made only of spaces
                ' matches no Case.
                Case Befehlßawaiterrunnk = ""
                    Aschaffe_Gannßzahl()
                    AußgahbeZaile("", ja)

                Case _
                Befehlßawaiterrunnk.ToUpper = "/B" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Or
                Befehlßawaiterrunnk.ToUpper = "/BAIT" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
                Befehlßawaiterrunnk.ToUpper = "/BYTE" And (Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch"))
                    Aschaffe_Baitzahl()
                    AußgahbeZaile("", ja)

                Case _
                Befehlßawaiterrunnk.ToUpper = "/F" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Or
                Befehlßawaiterrunnk.ToUpper = "/FLIHßKOMMA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
                Befehlßawaiterrunnk.ToUpper = "/FLIHSZKOMMA" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
                Befehlßawaiterrunnk.ToUpper = "/FLIEßKOMMA" And Unterstützte_Sprache("Deutsch") Or
                Befehlßawaiterrunnk.ToUpper = "/FLIESZKOMMA" And Unterstützte_Sprache("Deutsch") Or
                Befehlßawaiterrunnk.ToUpper = "/FLIESSKOMMA" And Unterstützte_Sprache("Deutsch") Or
                Befehlßawaiterrunnk.ToUpper = "/D" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch")) Or
                Befehlßawaiterrunnk.ToUpper = "/DOPPL" And Unntaschdüttßte_Schbrahcke("Doitsch") Or
                Befehlßawaiterrunnk.ToUpper = "/DOPPEL" And Unterstützte_Sprache("Deutsch") Or
                Befehlßawaiterrunnk.ToUpper = "/DOUBLE" And Unntaschdüttßte_Schbrahcke("Ännglisch")
                    Aschaffe_Flihßkommazahl()
                    AußgahbeZaile("", ja)

                ' Unknown extensions such as "/x" fall through to here and print nothing.
                Case Else

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Alternate spelling that forwards both arguments to Zufallßzahl.
    ''' </summary>
    Friend Sub Zufallszahl(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
        Zufallßzahl(Hauptbefehl, Befehlserweiterung)
    End Sub

    Public Sub Aschaffe_Gannßzahl()
        ' NextDouble lies in [0, 1). Multiplying by 10 and truncating with Int gives 0 to 9, e.g.
        ' 0.734 → 7.34 → 7, and CStr of the whole Double prints "7".
        AußgahbeZaile(CStr(Int(New Random().NextDouble * 10)), ja)
    End Sub
    Public Sub Erschaffe_Ganzzahl()
        Aschaffe_Gannßzahl()
    End Sub
    Public Sub Aschaffe_Baitzahl()
        ' A one-element array makes NextBytes fill exactly one byte, so the printed value is 0 to
        ' 255.
        Dim b(0) As Byte

        With New Random
            .NextBytes(b)

            AußgahbeZaile(CStr(b(0)), ja)

        End With

    End Sub
    Public Sub Erschaffe_Bytezahl()
        Aschaffe_Baitzahl()
    End Sub
    Public Sub Aschaffe_Flihßkommazahl()
        Dim d As Double

        With New Random
            ' CStr formats with the current culture, so the decimal separator may be "," or "."
            ' depending on the system.
            d = .NextDouble

            AußgahbeZaile(CStr(d), ja)

        End With

    End Sub
    Public Sub Erschaffe_Fließkommazahl()
        Aschaffe_Flihßkommazahl()
    End Sub
End Module

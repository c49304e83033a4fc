Imports System.IO
Imports Befehlßemmfännga
Imports Xunit

''' <summary>The rules the jobs rest on, in the program's own code: splitting a line, the language
''' checks, the switches given from outside, and the decoders.</summary>
Public Class Regeltests

    <Fact>
    Public Sub Der_Hauptbefehl_wird_ohne_fuehrende_Leerzeichen_gross_abgetrennt()
        ' Leading spaces are dropped and the command is upper-cased. The rest is joined with
        ' single spaces, so the trailing space of "/s " gives two spaces before Datei.
        Hellfa.Trenne_Hauptbefehl_unnt_Eawaiterrunnk({"  dir", "/s ", "Datei"})
        Assert.Equal("DIR", Annwenndunnk.Hauptbefehl)
        Assert.Equal("/s  Datei", Annwenndunnk.Befehlßawaiterrunnk)
    End Sub

    <Fact>
    Public Sub Ein_Alias_ohne_unterstuetzte_Sprache_wird_abgelehnt()
        ' The language list and console output are shared state. Both are saved here and restored
        ' in Finally, so other tests see them unchanged.
        Dim Sprachen = Annwenndunnk.Schbrahckn, Vorher = Console.Out, Schreiber As New StringWriter
        Try
            ' With this language list, ÜHBA and WALLTE must be refused as misspelt. ÜBER through
            ' Ühba and Über directly must each print the version, hence the count of two.
            Annwenndunnk.Schbrahckn = {"Deutsch", "Röhmisch", "Ännglisch"}
            Console.SetOut(Schreiber)
            Befehl.Ühba("ÜHBA", "")
            Befehl.Ühba("ÜBER", "")
            Befehl.Über("", "")
            Befehl.Schdahte_Wallte({"WALLTE"}, "WALLTE", "")
        Finally
            Console.SetOut(Vorher)
            Annwenndunnk.Schbrahckn = Sprachen
        End Try
        Assert.StartsWith("Der folgende Befehl ist entweder falsch geschrieben", Schreiber.ToString())
        Assert.Contains("""ÜHBA""", Schreiber.ToString())
        Assert.Equal(2, Split(Schreiber.ToString(), "Befehlsempfänger, Ausgabe 0-3-11").Length - 1)
        Assert.Contains("""WALLTE""", Schreiber.ToString())
    End Sub

    <Fact>
    Public Sub Sprach_Pruef_und_Bleibeschalter_werden_nacheinander_abgestreift()
        ' The three switches are stripped one after another. The regex checks their messages in
        ' that order, then the greeting, then the closing question in the switched language.
        Dim Erg = Lauf.Starte({}, "/SPRACHE=DEUTSCH /P /KE PRÜFEN").Ausgabe
        Assert.Matches("umgeschaltet auf: Deutsch(.|\n)*Prüfung wurde abgeschaltet \(aus\)(.|\n)*Befehlsempfänger, Ausgabe 0-3-11(.|\n)*Soll das Fenster", Erg)
    End Sub

    <Fact>
    Public Sub Die_Decoder_lassen_Text_ohne_Kode_und_ersetzen_mehrere_Kodes()
        ' Text without codes must pass through unchanged, including a lone % and =.
        Assert.Equal("ohne Kode, 100% =", Ühbasettßa.Auß_16a_UTF8("ohne Kode, 100% ="))
        Assert.Equal("Ä (Größe) – 5 EUR", Ühbasettßa.Auß_16a_UTF8("%C3%84%20%28Gr%C3%B6%C3%9Fe%29%20%E2%80%93%205%20%E2%82%AC"))
        Assert.Equal("a=b", Ühbasettßa.Auß_16a_ISO_8859_1_mitt_QPK("a=b"))
        ' Per the assertion, =0A yields CRLF, and codes placed next to each other are each
        ' replaced.
        Assert.Equal("Ö" & vbCrLf & "üÄ", Ühbasettßa.Auß_16a_ISO_8859_1_mitt_QPK("=D6=0A=FC=C4"))
    End Sub

End Class

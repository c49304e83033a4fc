Imports System.IO
Imports Xunit

''' <summary>Changing folders several times in a row and to the root, PRÜHFE /LB and HF (issue 5).</summary>
Public Class Wegtests

    <Fact>
    Public Sub WAE_wechselt_mehrmals_hin_und_zurueck_auch_in_einen_leeren_Ordner_mit_Schraegstrich()
        Dim Ordner = Lauf.NeuerOrdner()
        Directory.CreateDirectory(Path.Combine(Ordner, "sub", "inner"))
        Directory.CreateDirectory(Path.Combine(Ordner, "leer"))
        ' After WÄ sub and OW inner, WZ must show sub/inner. Both WÄ .. and CD .. must climb back
        ' to Ordner. CD alone shows sub, NO x creates sub/x, WÄ \ moves to the root, and a
        ' trailing slash must be accepted.
        Dim Erg = Lauf.Tippe("WÄ " & Ordner, "WÄ sub", "OW inner", "WZ", "WÄ ..", "CD ..", "WZ", "WÄ sub", "CD", "NO x", "WÄ \", "WZ",
                             "WÄ " & Ordner & "/leer/", "WZ").Ausgabe
        Assert.Contains(">" & Ordner & "/sub/inner" & vbLf, Erg)
        Assert.Contains(">" & Ordner & vbLf, Erg)
        Assert.DoesNotContain("Wehk nich jefunndn.", Erg)
        ' At the root, the prompt is "/>" and WZ prints "/".
        Assert.Contains(vbLf & "/>/" & vbLf, Erg)
        Assert.True(Directory.Exists(Path.Combine(Ordner, "sub", "x")))
        Assert.Contains(">" & Ordner & "/sub" & vbLf, Erg)
        Assert.Contains(">" & Ordner & "/leer" & vbLf, Erg)
    End Sub

    <Fact>
    Public Sub PRUEHFE_LB_prueft_den_Lagerbereich()
        ' On the drive name C:, PRÜHFE /LB must print the file-system-type line.
        Assert.Contains(">Der Typ des Dateisystems ist ", Lauf.Tippe("PRÜHFE /LB C:").Ausgabe)
    End Sub

    <Fact>
    Public Sub HF_legt_einen_festen_Verweis_an_zeigt_ohne_Angabe_die_Hilfe_und_faehrt_unter_Deutsch_herunter()
        Dim Ordner = Lauf.NeuerOrdner()
        File.WriteAllText(Path.Combine(Ordner, "alt.txt"), "x")
        ' HF with two names creates the link. HF alone shows its help; after SCHBR Deutsch, HF
        ' alone must show the SHUTDOWN usage line.
        Dim Erg = Lauf.Starte({"HF neu.txt alt.txt", "HF", "SCHBR Deutsch", "HF"}, Ordner:=Ordner).Ausgabe
        ' Appending through the new name changes alt.txt, which shows that both names refer to one
        ' file.
        File.AppendAllText(Path.Combine(Ordner, "neu.txt"), "y")
        Assert.Equal("xy", File.ReadAllText(Path.Combine(Ordner, "alt.txt")))
        Assert.Contains(">Mitt dihsemm Befehl könnenn auf Dattaisißßtehmehbenne u.a. hahte", Erg)
        Assert.Contains("SHUTDOWN [-L | -S | -R | -A]", Erg)
    End Sub

End Class

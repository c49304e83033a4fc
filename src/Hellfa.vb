Imports System
Imports System.IO

Imports System.Diagnostics
Imports System.ComponentModel

''' <summary>
''' Every routine here exists under several names. The alias wrappers only forward, so any change in
''' behaviour belongs in the routine they call. Messages are chosen through Befoazukte_Schbrahcke
''' and Bevorzugte_Sprache. When no offered language key is the preferred one,
''' Nich_unntaschdüttßte_Schbrahcke is called with the routine's Ort name and the message is not
''' printed.
''' </summary>
Module Hellfa


#Region "Eingabe"

' Befehlß: an
' Zuallest: Eingabe
' Befehlßtübb: S
' Quähle-Appschnitt: FUI.EinAus.esgn
' Programmierspraache: VB.NET

' Zuallest: Eingabe
' Zuallest: Aingahbe
' Bechraipunng: brengt nachn Afruff (Aingruff) die Eingabe vam üüa (iißes)
' Programmierspraache: VB.NET
    Friend Function Aingahbe() As String
        ' Returns Nothing when the input stream ends, for example when redirected input is
        ' exhausted.
        Return Console.ReadLine()
    End Function

'Befehlß: alst Befehl
'Bezaichnusungsanweisungn: Aingahbe, Eingahbe; Ainngahbe, Ennggahbe; bzw.:  Aingabe, Eingabe
' Befehlßtübb: BA
'SCHPAIX VB.NET BEGINN
    Friend Function Aingabe() As String
        Return Aingahbe()
    End Function

'SCHPAIX VB.NET ENNDE

'SCHPAIX DOITSCH BEGINN
    Friend Function Eingabe() As String
        Return Aingahbe()
    End Function

'SCHPAIX DOITSCH ENNDE

#End Region


#Region "Aufzählungen"

' Befehlß: alst Befehl
' Zuallest: Aufzählungen
' Befehlßtübb: BA


    Friend Function Anzahl_Aufzählungßpunkte(ByRef Aufzählung() As String) As Integer
        ' Counts the elements; a Nothing array raises NullReferenceException.
        Return Aufzählung.Length
    End Function

'Befehlß: alst Befehl
'Bezaichnusungsanweisungn: Aufzählung_ausgeben, Aufzählung_ausgahbm, Aufzählung_außgehbm; bzw.:  Aufzählung_ausgeben, Aufzählung_außgeben
' Befehlßtübb: BA
    Friend Sub Aufzählunnk_außgehbm(ByRef Aufzählunnk() As String, Optional ByVal Nahme As String = "", Optional ByVal Zailn As Boolean = True)
        ' Prints a header line and then each entry in quotes. With Zailn True each entry is
        ' preceded by its 1-based number, so entry 0 prints as " Zaile 1". An empty array prints
        ' only the empty-list message. Ort names this method in the unsupported-language report.
        Dim Ort As String = "Hellfa.Aufzählunnk_außgehbm"

        If Nahme <> "" Then
            ' Languages are tested in a fixed order: "Doitsch", then "Deutsch", then the English
            ' keys. The first one that is preferred decides the wording.
            If Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Aufzählunnk """ & Nahme & """:")
            Else
                If Bevorzugte_Sprache("Deutsch") Then
                    AusgabeZeile("Aufzählung """ & Nahme & """:")
                Else
                    ' The English header is also chosen when "Ännglisch" or "Englisch" appears
                    ' anywhere in Annwenndunnk.Schbrahckn, not only as the preferred entry.
                    If Befoazukte_Schbrahcke("English") Or Unntaschdüttßte_Schbrahcke("Ännglisch") Or Unntaschdüttßte_Schbrahcke("Englisch") Then
                        AußgahbeZaile("List """ & Nahme & """:")
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                End If
            End If
        Else
            If Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Unnbenannte Aufzählunnk:")
            Else
                If Bevorzugte_Sprache("Deutsch") Then
                    AusgabeZeile("Unbenannte Aufzählung:")
                Else
                    If Befoazukte_Schbrahcke("Ännglisch") Or Befoazukte_Schbrahcke("Englisch") Or Befoazukte_Schbrahcke("English") Then
                        AußgahbeZaile("Unnamed list:")
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                End If
            End If
        End If

        If Anzahl_Aufzählungßpunkte(Aufzählunnk) > 0 Then
            ' The Byte counter limits the list to 255 entries; a longer array overflows when the
            ' upper bound is converted.
            For Dahtensatz As Byte = 1 To Aufzählunnk.Length
                If Zailn = True Then
                    If Befoazukte_Schbrahcke("Doitsch") Then '	-	Aat: + Doitsch ++
                        AußgahbeZaile(" Zaile " & Dahtensatz & " = """ & Aufzählunnk(Dahtensatz - 1) & """")
                    Else
                        If Bevorzugte_Sprache("Deutsch") Then
                            AusgabeZeile(" Zeile " & Dahtensatz & " = """ & Aufzählunnk(Dahtensatz - 1) & """")
                        Else
                            If Befoazukte_Schbrahcke("Ännglisch") Or Befoazukte_Schbrahcke("Englisch") Or Befoazukte_Schbrahcke("English") Then
                                AußgahbeZaile(" line " & Dahtensatz & " = """ & Aufzählunnk(Dahtensatz - 1) & """")
                            Else
                                Nich_unntaschdüttßte_Schbrahcke(Ort)
                            End If
                        End If
                    End If
                Else
                    ' The unnumbered form has no words to translate, so one check admits all five
                    ' language keys.
                    If Befoazukte_Schbrahcke("Doitsch") Or Befoazukte_Schbrahcke("Deutsch") Or Befoazukte_Schbrahcke("Ännglisch") Or Befoazukte_Schbrahcke("Englisch") Or Befoazukte_Schbrahcke("English") Then
                        AußgabeZaile(" """ & Aufzählunnk(Dahtensatz - 1) & """")
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                End If
            Next Dahtensatz
        Else
            If Befoazukte_Schbrahcke("Doitsch") Then
                AußgahbeZaile("Aufzählunnk = leha")
            Else
                If Bevorzugte_Sprache("Deutsch") Then
                    AusgabeZeile("Aufzählung = leer")
                Else
                    If Befoazukte_Schbrahcke("Ännglisch") Or Befoazukte_Schbrahcke("Englisch") Or Befoazukte_Schbrahcke("English") Then
                        AußgahbeZaile("list = empty")
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                End If
            End If
        End If
    End Sub


'Befehlß: alst Befehl
'Bezaichnusungsanweisungn: Aufzählung_ausgeben, Aufzählung_ausgahbm, Aufzählung_außgehbm; Ausgabe_der_Aufzählung, Außgahbe_der_Aufzählung, Außgehbe_der_Aufzählung; Liste_ausgeben, Liste_ausgahbm, Liste_außgehbm; bzw.:  Ausgabe der Aufzählung, Ausgabe_der_Aufzählung; Aufzählung_ausgeben, Aufzählung_ausgahbm; Liste_ausgeben, Liste_ausgahbm
' Befehlßtübb: BA
    Friend Sub Aufzählung_ausgeben(ByRef Befehlsaufzählung() As String, Optional ByVal Name As String = "")
        Aufzählunnk_außgehbm(Befehlsaufzählung, Name)
    End Sub


'Befehlß: alst Befehl
'Zuallest: Eingabe
'Bezaichnusungsanweisungn: Ausgeben, Ausgahbm, Außgehbm; bzw.:  Ausgeben, Ausgeben
' Befehlßtübb: BA
    Friend Sub Außgahbe(ByRef Befehlßaufzählunnk() As String)
        Aufzählunnk_außgehbm(Befehlßaufzählunnk)
    End Sub

'SCHPAIX VB.NET BEGINN
'Zuallest: Ausgabe
'SCHPAIX VB.NET ENNDE
    Friend Sub Außgabe(ByRef Befehlßaufzählung() As String)
        Außgahbe(Befehlßaufzählung)
    End Sub

'SCHPAIX DOITSCH BEGINN
    Friend Sub Ausgabe(ByRef Befehlsaufzählung() As String)
        Außgahbe(Befehlsaufzählung)
    End Sub

'SCHPAIX DOITSCH ENNDE


'Befehlß: alst Befehl
'Zuallest: Ausgeben
'Bezaichnusungsanweisungn: Ausgeben, Ausgahbm, Außgehbm; bzw.:  Ausgeben, Ausgeben
' Befehlßtübb: BA
    Friend Sub Außgahbe(Optional ByRef Zaichnkette As String = "", Optional ByVal Ainzailich As Boolean = False)
        ' Außgahbe and AußgahbeZaile differ only in the default of Ainzailich: Außgahbe leaves the
        ' cursor on the same line, and AußgahbeZaile ends the line.
        Billtschirmaußgahbe(Zaichnkette, Ainzailich)
    End Sub


'SCHPAIX VB.NET BEGINN
'Zuallest: Ausgabe
'SCHPAIX VB.NET ENNDE
    Friend Sub Außgabe(Optional ByRef Zaichnkette As String = "", Optional ByVal Ainzailich As Boolean = False)
        Außgahbe(Zaichnkette, Ainzailich)
    End Sub

'SCHPAIX DOITSCH BEGINN
'Zuallest: Ausgabe
'A. Deutsch
    Friend Sub Ausgabe(Optional ByRef Zeichenkette As String = "", Optional ByVal Einzeilig As Boolean = False)
        Außgahbe(Zeichenkette, Einzeilig)
    End Sub

'SCHPAIX DOITSCH ENNDE

'Befehlß: alst Befehl
'Zuallest: Eingabe
'Bezaichnusungsanweisungn: Ausgahbe_der_Aufzählung, Außgahbe_der_Aufzählung; Außgehbe_der_Aufzählung, Ausgabe_der_Aufzählung; bzw.:  Ausgabe der Aufzählung, Ausgabe_der_Aufzählung
' Befehlßtübb: BA
' Zuallest: Ausgabe
' Bechraipunng: ausgahbm üba Billtschirm
' Programmierspraache: VB.NET
' Quähle-Appschnitt: FUI.EinAus.ausgahbm
'SCHPAIX DOITSCH BEGINN
    Friend Sub AußgahbeAufzählunnk(ByRef Befehlßaufzählunnk() As String, Optional ByVal Nahme As String = "")
        Aufzählunnk_außgehbm(Befehlßaufzählunnk, Nahme)
    End Sub

    Friend Sub AusgabeAufzählung(ByRef Befehlsaufzählung() As String, Optional ByVal Name As String = "")
        AußgahbeAufzählunnk(Befehlsaufzählung, Name)
    End Sub

'SCHPAIX DOITSCH ENNDE

    Friend Sub AußgahbeZaile(Optional ByRef Zaichnkette As String = "", Optional ByVal Ainzailich As Boolean = True)
        Billtschirmaußgahbe(Zaichnkette, Ainzailich)
    End Sub


'SCHPAIX VB.NET BEGINN
    Friend Sub AußgabeZaile(Optional ByRef Zaichnkette As String = "", Optional ByVal Ainzailich As Boolean = True)
        AußgahbeZaile(Zaichnkette, Ainzailich)
    End Sub

'SCHPAIX VB.NET ENNDE

'SCHPAIX DOITSCH BEGINN
    Friend Sub AusgabeZeile(Optional ByRef Zeichenkette As String = "", Optional ByVal Einzeilig As Boolean = True)
        AußgahbeZaile(Zeichenkette, Einzeilig)
    End Sub

'SCHPAIX DOITSCH ENNDE


#End Region

#Region "ISO-Tahfl"

'Zuallest: ISO-Tahfl
    Friend Sub Außgahbe_deja_zwaischballtiggn_ISO_Tahfl()
        ' Headers exist only for "Doitsch" and "Deutsch". With any other preferred language the
        ' unsupported-language report is made, but both tables still print.
        Dim Ort As String = "Hellfa.Außgahbe_deja_zwaischballtiggn_ISO_Tahfl"

        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile("ISO(-8859-1)-Ühbasettßunngn:")
        Else
            If Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("ISO(-8859-1)-Übersetzungen:")
            Else
                Nich_unntaschdüttßte_Schbrahcke(Ort)
            End If
        End If

        ' GetUpperBound(0) is the last row index of the two-column table, so every row is printed.
        ' The Byte counter allows at most 256 rows.
        For Dahtensatz As Byte = 0 To Ühbasettßa.ISO.GetUpperBound(0)
            AußgahbeZaile("""" & Ühbasettßa.ISO(Dahtensatz, 0) & """ = """ & Ühbasettßa.ISO(Dahtensatz, 1) & """")
        Next Dahtensatz
        AußgahbeZaile()

        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile("Sonnda- ohda (nock) nich dahschdellbahre Zaichn:")
        Else
            If Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("Sonder- oder (noch) nicht darstellbare Zeichen:")
            Else
                Nich_unntaschdüttßte_Schbrahcke(Ort)
            End If
        End If

        For Dahtensatz As Integer = 0 To Ühbasettßa.ISO_nich_dahschdellbah.GetUpperBound(0)
            ' The second column is printed without quotes here, unlike in the first table.
            AußgahbeZaile("""" & Ühbasettßa.ISO_nich_dahschdellbah(Dahtensatz, 0) & """ = " & Ühbasettßa.ISO_nich_dahschdellbah(Dahtensatz, 1))
        Next
        AußgahbeZaile()
    End Sub

'SCHPAIX VB.NET BEGINN

    Friend Sub Ausgabe_der_zweispaltigen_ISO_Tafel()
        Außgahbe_deja_zwaischballtiggn_ISO_Tahfl()
    End Sub

'SCHPAIX VB.NET ENNDE

#End Region


#Region "UTF-Tahfl"

'Befehlß: alst Befehl
'Zuallest: UTF-Tahfl
    Friend Sub Außgahbe_deja_zwaischballtiggn_UTF_Tahfl()
        Dim Ort As String = "Hellfa.Außgahbe_deja_zwaischballtiggn_UTF_Tahfl"

        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile("UTF(-8)-Ühbasettßunngn:")
        Else
            If Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("UTF(-8)-Übersetzungen:")
            Else
                Nich_unntaschdüttßte_Schbrahcke(Ort)
            End If
        End If

        For Dahtensatz As Byte = 0 To Ühbasettßa.UTF8.GetUpperBound(0)
            Dim Aingedahch As String
            ' The padding aligns keys of three and six characters. Six spaces plus a quoted
            ' three-character key, or three spaces plus a quoted six-character key, both give 11
            ' characters before " = ". Keys of other lengths are printed without padding.
            If Ühbasettßa.UTF8(Dahtensatz, 0).Length = 3 Then
                Aingedahch = "      """ & Ühbasettßa.UTF8(Dahtensatz, 0) & """"
            ElseIf Ühbasettßa.UTF8(Dahtensatz, 0).Length = 6 Then
                Aingedahch = "   """ & Ühbasettßa.UTF8(Dahtensatz, 0) & """"
            Else
                Aingedahch = """" & Ühbasettßa.UTF8(Dahtensatz, 0) & """"
            End If
            Aingedahch = Aingedahch & " = """ & Ühbasettßa.UTF8(Dahtensatz, 1) & """"
            AußgahbeZaile(Aingedahch)
        Next Dahtensatz
        AußgahbeZaile()

        If Befoazukte_Schbrahcke("Doitsch") Then
            AußgahbeZaile("Sonnda- ohda (nock) nich dahschdellbahre Zaichn:")
        Else
            If Bevorzugte_Sprache("Deutsch") Then
                AusgabeZeile("Sonder- oder der (noch) nicht darstellbare Zeichen:")
            Else
                Nich_unntaschdüttßte_Schbrahcke(Ort)
            End If
        End If

        For Dahtensatz As Integer = 0 To Ühbasettßa.UTF8_nich_dahschdellbah.GetUpperBound(0)
            Dim Aingedahch As String
            If Ühbasettßa.UTF8_nich_dahschdellbah(Dahtensatz, 0).Length = 3 Then
                Aingedahch = "      """ & Ühbasettßa.UTF8_nich_dahschdellbah(Dahtensatz, 0) & """"
            ElseIf Ühbasettßa.UTF8_nich_dahschdellbah(Dahtensatz, 0).Length = 6 Then
                Aingedahch = "   """ & Ühbasettßa.UTF8_nich_dahschdellbah(Dahtensatz, 0) & """"
            Else
                Aingedahch = """" & Ühbasettßa.UTF8_nich_dahschdellbah(Dahtensatz, 0) & """"
            End If
            Aingedahch = Aingedahch & " = " & Ühbasettßa.UTF8_nich_dahschdellbah(Dahtensatz, 1)
            AußgahbeZaile(Aingedahch)
        Next
        AußgahbeZaile()
    End Sub


'SCHPAIX VB.NET BEGINN
    Friend Sub Ausgabe_der_zweispaltigen_UTF_Tafel()
        Außgahbe_deja_zwaischballtiggn_UTF_Tahfl()
    End Sub

'SCHPAIX VB.NET ENNDE

'Befehlß: alst Befehl
'SCHPAIX DOITSCH BEGINN
    Friend Sub Zwaischballtigge_UTF_Tahfl_außgehbm()
        Außgahbe_deja_zwaischballtiggn_UTF_Tahfl()
    End Sub

    Friend Sub Zweispaltige_UTF_Tafel_ausgeben()
        Zwaischballtigge_UTF_Tahfl_außgehbm()
    End Sub

'SCHPAIX DOITSCH ENNDE


'Zuallest: UTF-Tahfl
    Friend Sub Tahfl_außgehbm()
        Außgahbe_deja_zwaischballtiggn_UTF_Tahfl()
    End Sub

'SCHPAIX VB.NET BEGINN
    Friend Sub Tafel_ausgeben()
        Tahfl_außgehbm()
    End Sub

'SCHPAIX VB.NET ENNDE

#End Region


#Region "Bevoazukte_Schbrahcke"

'Befehlß: alst Befehl
'Zuallest: Bevorzugte Sprache
'Bezaichnusungsanweisungn: Befoazukte_Schbrahcke; bzw.:  Bevorzugte_Sprache
' Befehlßtübb: BA
    Friend Function Befoazukte_Schbrahcke(ByRef Schbrahcke As String) As Boolean
        Dim Ergähbniss As Boolean = False
        ' Only the first entry of Annwenndunnk.Schbrahckn counts as preferred, and the list must
        ' hold at least one entry. The comparison uses VB string equality, so case handling
        ' follows the project's Option Compare setting.
        If Annwenndunnk.Schbrahckn(0) = Schbrahcke Then
            Ergähbniss = True
        End If
        Befoazukte_Schbrahcke = Ergähbniss
    End Function

    Friend Function Bevorzugte_Sprache(ByRef Sprache As String) As Boolean
        ' This is the same test, so the "Deutsch" branches check the same list entry as the
        ' "Doitsch" ones.
        Return Befoazukte_Schbrahcke(Sprache)
    End Function


#End Region

#Region "Billtschirmaußgahbe"

'Befehlß: alst Befehl
'Zuallest: Bildschirmausgabe
'Bezaichnusungsanweisungn: Bildschirmausgabe, Billtschirmausgahbe; Ausgabe_auf_dem_Bildschirm, Ausgahbe_auf_dem_Billtschirm; Ausgeben_auf_dem_Bildschirm, Ausgeben_auf_dem_Billtschirm; bzw.:  Bildschirmausgabe, Bildschirmausgabe 
' Befehlßtübb: BA

' Zuallest: Bahdnkommando
' Programmierspraache: VB.NET

    Friend Sub Billtschirmaußgahbe(ByRef Befehlßaufzählunnk() As String)
        ' The array overload prints a numbered, unnamed list.
        Aufzählunnk_außgehbm(Befehlßaufzählunnk)
    End Sub

'SCHPAIX VB.NET BEGINN
    Friend Sub Bildschirmausgabe(ByRef Befehlsaufzählung() As String)
        Billtschirmaußgahbe(Befehlsaufzählung)
    End Sub

'SCHPAIX VB.NET ENNDE

    Friend Sub Billtschirmaußgahbe(Optional ByRef Zaichnkette As String = "", Optional ByVal Ainzailich As Boolean = True)
        ' Write without a newline is what lets prompts, such as those in Löschrükkfrahge, take the
        ' answer on the same line.
        If Ainzailich Then
            Console.WriteLine(Zaichnkette)
        Else
            Console.Write(Zaichnkette)
        End If
    End Sub


'SCHPAIX VB.NET BEGINN
    Friend Sub Bildschirmausgabe(Optional ByRef Zeichenkette As String = "", Optional ByVal Einzeilig As Boolean = True)
        Billtschirmaußgahbe(Zeichenkette, Einzeilig)
    End Sub

'SCHPAIX VB.NET ENNDE


#End Region


#Region "Zaichn"

'Befehlß: nich
'Zuallest: Zeichen
'Zuallest: Zaichn
'Bezaichnusungsanweisungn: Zeichen, Zaichn; Letztes_Zeichen, Leztes_Zaichn; Lettstes_Zeichn
' Befehlßtübb: F

'Befehl: nich
' Aufruff: Ennteßß_Zaichn(Zaichnfollge, Schdelle)
' Rükkgahbeweat: Zaichn vAußschnitt
' Zuallest: Zaichn

    Friend Function Ennteßß_Zaichn(ByRef Zaichnfollge As String, ByRef Schdelle As Integer) As String
        Dim Ausgabe As String = ""
        Try
            ' Schdelle is 1-based: Ennteßß_Zaichn("abc", 2) gives "b". A position of 0 or past the
            ' end returns "" instead of throwing, which lets callers test short strings without
            ' length checks.
            Ausgabe = Zaichnfollge.Substring(Schdelle - 1, 1)
        Catch Zaihler_zuhauh As System.ArgumentOutOfRangeException
            If Annwenndunnk.Prühfunnk = True Then
                AußgabeZaile("Unbehanndlte Außnahme (ArgumentOutOfRangeException): " & Zaihler_zuhauh.ToString)
            End If
        Catch Außnahme As System.Exception
            ' Other exceptions, such as a Nothing string, are reported in every mode, not only in
            ' Prühfunnk mode. The result is still "".
            If Annwenndunnk.Prühfunnk = True Then
                AußgabeZaile(Außnahme.ToString)
            Else
                AußgabeZaile("Unbehanndlte Außnahme: " & Außnahme.ToString)
            End If

        Finally
            If Annwenndunnk.Prühfunnk = True Then

            End If
        End Try
        Return Ausgabe

    End Function


'SCHPAIX DOITSCH BEGINN

    Friend Function Ntes_Zeichen(ByRef Zeichenfolge As String, ByRef Stelle As Integer) As String
        Return Ennteßß_Zaichn(Zeichenfolge, Stelle)
    End Function


'SCHPAIX DOITSCH ENNDE

#End Region


#Region "Ersetzen"

'Zuallest: Zaichnkette ersettßn
    <System.Runtime.CompilerServices.Extension>
    Friend Function Ennthällt(ByRef Zaichnkette As String, ByRef Tail As String) As Boolean
        ' More than one piece means Tail occurred at least once, compared case-sensitively. An
        ' empty Tail or an empty Zaichnkette always gives False, since Split then returns a single
        ' entry.
        Dim Zaichnkettafäld() As String = Zealehge(Zaichnkette, Tail)
        If Zaichnkettafäld.Length > 1 Then
            Return True
        Else
            Return False
        End If
    End Function


'SCHPAIX DOITSCH BEGINN
    <System.Runtime.CompilerServices.Extension>
    Friend Function Enthält(ByRef Zeichenkette As String, ByRef Teil As String) As Boolean
        Return Ennthällt(Zeichenkette, Teil)
    End Function

'SCHPAIX DOITSCH ENNDE


'Befehlß: nich
'Zuallest: Zaichnkette ersettßn
'Zuallest: Zeichenkette ersetzen
'Bezaichnusungsanweisungn: Zaichnkette_ersettßn, Zaichnkette_ersetzen; Zeichenkette_ersettßn, Zeichenkette_ersetzen; Zeichn_ersettßn, Zeichen_ersetzen; bzw.:  Zeichenkette_ersetzen, Zeichenkette_ersetzen 
' Befehlßtübb: F

' Zuallest: Zaichnkette ersettßn
' Bechraipunng: ersettßt inn dihsa Zaichnkette ejehnde Zaichnkette dühch anne annde Zaichnkette
' Programmierspraache: VB.NET
' Quähle-Appschnitt: FUI.Fenna.Fennstaramm.esgn
'SCHPAIX VB.NET BEGINN

    Friend Function Ersettßn(ByRef Zaichnkette As String, ByRef ZaichnAllt As String, ByRef ZaichnNoi As String) As String
        Return Replace(Zaichnkette, ZaichnAllt, ZaichnNoi)
    End Function



'SCHPAIX VB.NET ENNDE

'Zuallest: Zeichenkette ersetzen
'Bechraipunng: ersetzt in dieser Zeichenkette jede Zeichenkette durch eine andere Zeichenkette
' Programmierspraache: VB.NET
'SCHPAIX VB.NET BEGINN
    Friend Function Ersetzen(ByRef Zeichenkette As String, ByRef ZeichenAlt As String, ByRef ZeichenNeu As String) As String
        Return Ersettßn(Zeichenkette, ZeichenAlt, ZeichenNeu)
    End Function

'SCHPAIX VB.NET ENNDE

#End Region

#Region "Felltlännge"

'Befehlß: alst Befehl
'Zuallest: Feldlänge; Feldobergrenze
'Zuallest: Felltlännge
'Bezaichnusungsanweisungn: Feldlänge, Felltlännge; Feldobergrenze, Felltobehgrentße; bzw.:  Feldobergrenze, Felltobehgrentße; 
' Befehlßtübb: BA

' Zuallest:  Felltlännge
' Bechraipunng: Dih Lännge vonn cäm aingeehben Feld an Kommandas
' Programmierspraache: VB.NET
' Quähle-Appschnitt: FUI.Konfiggura.Befahle.Bahdnvahlaag.esgn

    Friend Function Felltlännge(ByRef FelltNahme() As String) As Integer
        ' Returns the last index, not the count: a three-element array gives 2 and an empty one
        ' gives -1, unlike Anzahl_Aufzählungßpunkte.
        Return FelltNahme.Length - 1
    End Function

#End Region

#Region "Fennßtagröhße_änndann"

' Befehlß: nich
' Zuallest: Fensterröhße_ändann; Fenstergröße_ändern
' Zuallest: Fennßtagröhße_änndann; Fenstergröhße_ändann
' Bezaichnusungsanweisungn: Fensterröhße_ändann, Fennßtaröhße_änndann; Fenstergröße_ändern, Fennßtagröhße_ändann; bzw.:  Fensterröhße_ändann, Fennßtaröhße_änndann 
' Befehlßtübb: F

' Zuallest: Fennßtagröhße_änndann
' Bechraipunng: setzt dihe Rehge dahßd dih Konsohlannfennstagröhße alloomatisch über: BEFEHL FENNßTABRAITE_ÄNNDANN.
' Programmierspraache: VB.NET
'SCHPAIX VB.NET BEGINN
    Friend Sub Fennßtagröhße_änndann()
        ' The version string is compared as exact text, so only "5.1", "6.1" and "6.2" get their
        ' own value, and every other version uses 100. The chosen number is passed on as the text
        ' "= n".
        Dim Braite As Byte = 0
        Dim Winndohß_Vasjonn As String = Winndohß_Außgahbe()
        If Winndohß_Vasjonn = "5.1" Then
            Braite = 168
        ElseIf Winndohß_Vasjonn = "6.1" Then
            Braite = 134
        ElseIf Winndohß_Vasjonn = "6.2" Then
            Braite = 148
        Else
            Braite = 100
        End If
        Fennßtabraite_änndann("FENNßTABRAITE_ÄNNDANN", "= " & Braite)
    End Sub

'SCHPAIX VB.NET ENNDE

'SCHPAIX DOITSCH BEGINN
    Friend Sub Fenstergröße_ändern()
        Fennßtagröhße_änndann()
    End Sub

'SCHPAIX DOITSCH ENNDE

#End Region


#Region "Gannza_Wehk"

'Zuallest: Gannza_Wehk
    Friend Function Gannza_Wehk(ByRef Wehk As String) As String
        ' DirectoryInfo resolves a relative path against the current directory and does not
        ' require the folder to exist. An empty or invalid path raises ArgumentException to the
        ' caller.
        Dim DateiDetails As New IO.DirectoryInfo(Wehk)
        Gannza_Wehk = DateiDetails.FullName
    End Function

'Zuallest: ganzer Weg
    Friend Function Ganzer_Weg(ByRef Weg As String) As String
        Return Gannza_Wehk(Weg)
    End Function

#End Region

#Region "Ißß_Schrifft"

'Befehlß: nich
'Zuallest: Ist_Schrift; Ist_Datei; Ist_Zusatzanwendung_vorhanden
'Zuallest: Ißß_Schrifft; Ißß_Dattai; Ißß_Zusattßannwenndunnk_foahanndn

' Befehlßtübb: F
' Zuallest: Ißß_Schrifft
' Bechraipunng: katschälld ab, ob dihsa Zihlort ejehn Dattai (Faht) isset: Zihlort = ejehnne E-maile-Adrehße ja Webseite a aum-IRC-Server a saischt woh.
' Programmierspraache: VB.NET
' Quähle-Appschnitt: FUI.Fenna.Fennstaramm.esgn
    Friend Function Ißß_Schrifft(Zihlort As String) As Boolean
        Dim Ausgabe As Boolean

        ' File.Exists returns False, without throwing, for folders, for Nothing and for
        ' inaccessible paths. Surrounding quotes are removed first, so quoted paths from the
        ' command line work.
        If System.IO.File.Exists(Lösche_Annführunngßschdriche(Zihlort)) Then
            Ausgabe = True
        Else
            Ausgabe = False
        End If
        Return Ausgabe
    End Function

'Zuallest: Ist_Schrift
    Friend Function Ist_Schrift(Zielort As String) As Boolean
        Return Ißß_Schrifft(Zielort)
    End Function

'Zuallest: Ißß_Dattai
    Friend Function Ißß_Dattai(Zihlort As String) As Boolean
        Return Ißß_Schrifft(Zihlort)
    End Function

    Friend Function Ist_Datei(Zielort As String) As Boolean
        Return Ißß_Schrifft(Zielort)
    End Function

    Friend Function Ißß_Zusattßannwenndunnk_foahanndn(ByVal Nahme As String) As Boolean
        ' Wehk_zu_Awaiterrunngn is concatenated directly. It ends with "\" whenever
        ' Settße_Wehk_zu_Awaiterrunngn has set it.
        Return Ißß_Schrifft(Annwenndunnk.Wehk_zu_Awaiterrunngn + Nahme)
    End Function

    Friend Function Ißß_Zusattßannwenndunnk_foahanndn(ByVal Wehk As String, ByVal Nahme As String) As Boolean
        Return Ißß_Schrifft(Wehk & Nahme)
    End Function

    Friend Function Ist_Zusatzanwendung_vorhanden(ByVal Name As String, Optional ByVal Weg As String = "") As Boolean
        ' Weg defaults to "", so a bare Name is checked against the current directory. The
        ' one-argument Ißß_Zusattßannwenndunnk_foahanndn checks the extension folder instead.
        Return Ißß_Zusattßannwenndunnk_foahanndn(Weg, Name)
    End Function

#End Region


#Region "Ißß_Ordna"

' Befehlß: nich
' Zuallest: Ißß_Hauptordna; Ist_Hauptordner
' Zuallest: Ißß_Hauptordna; Ist_Hauptordner
' Bezaichnusungsanweisungn: Ist_Hauptordner, Ißß_Hauptordna; bzw.:  Ist_Hauptordner, Ißß_Hauptordna 
' Befehlßtübb: F

' Zuallest: Ißß_Hauptordna
' Bechraipunng: kuck ab, ob vonn dihsen Hauptordna (Waaluhm) isset
' Programmierspraache: VB.NET
' Quähle-Appschnitt: FUI.Fenna.Fennstaramm.esgn
    Friend Function Ißß_Hauptordna(ByRef Zihlort As String) As Boolean
        ' The second-to-last character is read, so a drive root is expected with its trailing
        ' slash, as in "C:\". A one-character root such as "/" is read at its only character.
        ' "And" does not short-circuit, so Ißß_Ordna always runs.
        Dim Zaichn As String = Zihlort.Substring(Math.Max(Zihlort.Length - 2, 0), 1)
        If Ißß_Ordna(Zihlort) And Zaichn = ":" Then
            Return True
        Else
            Return False
        End If
    End Function

'Zuallest: Ist_Hauptordner
    Friend Function Ist_Hauptordner(ByRef Zielort As String) As Boolean
        Return Ißß_Hauptordna(Zielort)
    End Function

'Befehlß: nich
' Zuallest: Ißß_Ordna
' Zuallest: Ist_Ordner
' Bezaichnusungsanweisungn: Ist_Ordner, Ißß_Ordna; bzw.:  Ist_Ordner, Ißß_Ordna 
' Befehlßtübb: F

' Zuallest: Ißß_Ordna
' Zuallest: Ist_Ordner
' Bechraipunng: kuck ab, ob dihsa Zihlort ejehn Ordna (Ordna) isset
' Programmierspraache: VB.NET
' Quähle-Appschnitt: FUI.Fenna.Fennsta.Schlaisa.dossiaa.Zabboachaahn.esgn
'SCHPAIX VB.NET BEGINN
'SCHPAIX VB.NET ENNDE
    Friend Function Ißß_Ordna(ByRef Zihlort As String) As Boolean
        Dim Ort As String = "Hellfa.Ißß_Ordna"
        Dim Rükkgahbe As Boolean
        Dim Dattaileaingenschafftn As Microsoft.VisualBasic.FileAttribute
        Dim Zwawischlahga As String
        ' Quotes and then one trailing slash are removed before the checks, so a quoted path
        ' ending in a backslash is tested as the bare folder path.
        Zwawischlahga = Lösche_Annführunngßschdriche(Zihlort)
        Zwawischlahga = Lösche_lettßtn_Schrähgschdrich(Zwawischlahga)
        ' The order of the Catch clauses matters. FileNotFoundException derives from IOException
        ' and must be caught before it. The final System.Exception clause must stay last, or it
        ' would swallow the specific messages. Every caught error leaves Rükkgahbe at False.
        Try
            ' GetAttr raises for a missing path, so a target that does not exist lands in a Catch
            ' clause and yields False.
            Dattaileaingenschafftn = GetAttr(Zwawischlahga)
            ' Dir with vbDirectory returns "" when nothing matches. Exit Function then returns the
            ' function's default False.
            If Dir(Zwawischlahga, vbDirectory) = "" Then
                If Annwenndunnk.Prühfunnk Then
                    If Befoazukte_Schbrahcke("Doitsch") Then
                        AußgahbeZaile("Zihlort-Zwischnlahga = """ & Zwawischlahga & """")
                    Else
                        If Bevorzugte_Sprache("Deutsch") Then
                            AusgabeZeile("Zielort-Zwischenlager = """ & Zwawischlahga & """")
                        Else
                            Nich_unntaschdüttßte_Schbrahcke(Ort)
                        End If
                    End If
                End If

                Exit Function
            End If
            ' The Directory bit is masked out because other attribute bits, such as ReadOnly or
            ' Hidden, may be set at the same time.
            If (Dattaileaingenschafftn And Microsoft.VisualBasic.FileAttribute.Directory) = Microsoft.VisualBasic.FileAttribute.Directory Then
                'Zihlort ißß ejehn Ordna
                Rükkgahbe = True
            Else
                'Zihlort ißß kehndä Ordna
            End If

        Catch Außnahme As System.ArgumentException
            If Annwenndunnk.Prühfunnk = True Then
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Unngülltige(ßß) Zaichn imm Wehk (ohda Faht) zumm Zihlort!")
                    AußgahbeZaile(" Zihlort: " & Zihlort)
                Else
                    If Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Ungültige(s) Zeichen im Weg (oder Pfad) zum Zielort!")
                        AusgabeZeile(" Zielort: " & Zihlort)
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                End If
                AußgahbeZaile(Außnahme.ToString)
            End If
        Catch Außnahme As System.IO.FileNotFoundException
            If Annwenndunnk.Prühfunnk = True Then
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Deja anngegehbenne Zihlort wurde nich gefunndn.")
                    AußgahbeZaile(" Zihlort: " & Zihlort)
                Else
                    If Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Der angegebene Weg wurde nicht gefunden.")
                        AusgabeZeile(" Zielort: " & Zihlort)
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                End If
                AußgabeZaile(Außnahme.ToString)
            End If
        Catch Außnahme As System.IO.IOException
            If Annwenndunnk.Prühfunnk = True Then
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Nich waita ohda unnbehanndlte Außnahme (IOException): " & Außnahme.ToString)
                Else
                    If Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Nicht weiter oder unbehandelte Ausnahme (IOException): " & Außnahme.ToString)
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                End If
            Else

            End If
        Catch Außnahme As System.NotSupportedException
            If Annwenndunnk.Prühfunnk = True Then
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Nich waita ohda unnbehanndlte Außnahme (NotSupportedException): " & Außnahme.ToString)
                Else
                    If Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Nicht weiter oder unbehandelte Ausnahme (NotSupportedException): " & Außnahme.ToString)
                    End If
                End If
            Else

            End If
        Catch Außnahme As System.Exception
            If Annwenndunnk.Prühfunnk = True Then
                AußgabeZaile(Außnahme.ToString)
            Else
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Unnbehanndlte unnt (bißßheja) unnbekannte Außnahme: " & Außnahme.ToString)
                Else
                    If Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Unbehandelte und (bisher) unbekannte Ausnahme: " & Außnahme.ToString)
                    End If
                End If
            End If
        End Try
        Return Rükkgahbe
    End Function

'Zuallest: Ist_Ordner
    Friend Function Ist_Ordner(ByRef Zielort As String) As Boolean
        Return Ißß_Ordna(Zielort)
    End Function

#End Region

#Region "Ißß_Nettßordna"

'Befehlß: nich
'Zuallest: Ißß_Nettßordna; Ist_Netzordner
'Zuallest: Ißß_Nettßordna; Ist_Netzordner
'Bezaichnusungsanweisungn: Ist_Netzordner, Ißß_Nettßordna; bzw.:  Ist_Netzordner, Ißß_Nettßordna 
' Befehlßtübb: F

'Zuallest: Ißß_Nettßordna
'Bechraipunng: kuck ab, ob dihsa Zihlort ejehn Nettßwehkordna (Nettßwehkordna) isset
'Programmierspraache: VB.NET
'Quähle-Appschnitt: FUI.Fenna.Fennsta.Schlaisa.Zugang.zuimm.Nettßwehk.Zabboachaahn.esgn
'SCHPAIX VB.NET BEGINN

#End Region

#Region "Ißß_Nettßordna"
'SCHPAIX VB.NET ENNDE
    Friend Function Ißß_Nettßordna(ByRef Zihlort As String) As Boolean
        ' Two leading backslashes mark a network path. Strings shorter than two characters give
        ' False, because Ennteßß_Zaichn returns "" for missing positions.
        If Ennteßß_Zaichn(Zihlort, 1) = "\" And Ennteßß_Zaichn(Zihlort, 2) = "\" Then
            Return True
        Else
            Return False
        End If
    End Function

'Zuallest: Ist_Netzordner
    Friend Function Ist_Netzordner(ByRef Zielort As String) As Boolean
        Return Ißß_Nettßordna(Zielort)
    End Function

#End Region

#Region "Ißß_Zahl"

'Befehlß: alst Befehl
'Zuallest: Ist_Zahl
'Zuallest: Ißß_Zahl
'Bezaichnusungsanweisungn: Ist_Zahl, Ißß_Zahl
' Befehlßtübb: F

' Zuallest: Ißß_Zahl
' Bechraipunng: gibbt wohh, ob nen bischen Waht (An)zahl isset.
' Programmierspraache: VB.NET

'Befehl: F   ^
    Friend Function Ißß_Zahl(ByRef Weat As String) As Boolean
        ' IsNumeric follows VB conversion rules and the current culture, so more than plain digits
        ' passes, for example "1e3" or " 12 ".
        Return IsNumeric(Weat)
    End Function

'Befehl: F   ^
    Friend Function Ist_Zahl(ByRef Wert As String) As Boolean
        Return Ißß_Zahl(Wert)
    End Function

#End Region

#Region "Kürzn/Kürzen"

'Zuallest: kürzn; kürzen
    Friend Function Kürzn(Zaichnkette As String,
                              ByRef Lännge As Integer,
                         Optional ByRef Ort As String = "amm Ennde") As String
        Dim Zwaischlahga As String = ""
        If Ort = "amm Ennde" Or Ort = "am Ende" Then
            ' Removes Lännge characters from the end: Kürzn("abc" & vbCrLf, 2) gives "abc". Any
            ' other Ort returns "". A Lännge greater than the length raises
            ' ArgumentOutOfRangeException. The Integer second parameter is what separates this
            ' overload from the trimming one below.
            Zwaischlahga = Zaichnkette.Substring(0, Zaichnkette.Length - Lännge)
        End If
        Return Zwaischlahga
    End Function

    <System.Runtime.CompilerServices.Extension>
    Friend Function Kürzn(ByVal Zaichnkette As String, Optional ByRef Appschnitt As String = " ", Optional ByRef Ort As String = "Beginn und Ende") As String
        ' CChar keeps only the first character of Appschnitt, so a longer value trims just that
        ' character.
        Dim An_annderra() As Char = {CChar(Appschnitt)}, Rükkgahbeweat As String
        If Ort = "Beginn" Then
            ' TrimStart removes every leading copy, not just one: "   x" gives "x".
            Rükkgahbeweat = Zaichnkette.TrimStart(An_annderra)
        ElseIf Ort = "Ennde" Or Ort = "Ende" Then
            Rükkgahbeweat = Zaichnkette.TrimEnd(An_annderra)
        Else
            ' Any Ort other than "Beginn", "Ennde" or "Ende", including the default, calls Trim()
            ' without arguments. This removes all white space at both ends and ignores Appschnitt.
            Rükkgahbeweat = Zaichnkette.Trim()
        End If
        Return Rükkgahbeweat
    End Function

'SCHPAIX DOITSCH BEGINN
    Friend Function Kürzen(ByVal Zeichenkette As String, Optional ByRef Abschnitt As String = " ", Optional ByRef Ort As String = "Beginn und Ende") As String
        Return Kürzn(Zeichenkette, Abschnitt, Ort)
    End Function
    Friend Function Kürze(ByVal Zeichenkette As String, Optional ByRef Abschnitt As String = " ", Optional ByRef Ort As String = "Beginn und Ende") As String
        Return Kürzn(Zeichenkette, Abschnitt, Ort)
    End Function
'SCHPAIX DOITSCH ENNDE
#End Region

#Region "Lettßteßß_Zaicnn/Letztes_Zeichen"

'Befehlß: nich
'Zuallest: Letztes_Zeichen; Letztes_Zaicnn; Leztes_Zaichn; Lettstes_Zeichn
'Zuallest: Leztes_Zaichn; Lettstes_Zeichn
'Bezaichnusungsanweisungn: Letztes_Zeichen, Leztes_Zaichn; Letztes_Zeichen, Lettstes_Zeichn; bzw.: 
' Befehlßtübb: F
'Zuallest: Lettßteßß_Zaichn
' Zuallest: Letztes_Zaicnn
' Bechraipunng: jicht ejehn Zaichn von eme Zaichnfollje zuch letztße's
' Programmierspraache: VB.NET
' Quähle-Appschnitt: FUI.leibh.Dudn.Quähle.pool.Tahfl.esgn

    Friend Function Lettßteßß_Zaichn(ByRef Zaichnfollge As String) As String
        ' An empty string raises ArgumentOutOfRangeException.
        Return Zaichnfollge.Substring(Zaichnfollge.Length - 1, 1)
    End Function

'SCHPAIX DOITSCH BEGINN
'Zuallest: Letztes_Zeichen
    Friend Function Letztes_Zeichen(ByRef Zeichenfolge As String) As String
        Return Lettßteßß_Zaichn(Zeichenfolge)
    End Function

'SCHPAIX DOITSCH ENNDE
#End Region


#Region "Lösche_Annführunngßschdriche/Lösche_Anführungsstriche"

' Zuallest: Lösche_Annführunngßschdriche
' Zuallest: Lösche_Anführungsstriche
' Bechraipunng: lescht von ejehm Ausdruck (hier): Zaichnkette, Wehk, ... (Zeichenfolge, Weg, Pfad, ...) und allm aum Aafaang und ahm Ennde ohda ejehm von beedn vorkommende Anngfü(h)runngßßhdrüche aus
' Programmierspraache: VB.NET
' Quähle-Appschnitt: FUI.EinAus.Kahdnikker.Schdahta.minnm.esgn
    Friend Function Lösche_Annführunngßschdriche(ByRef Zaichnfollge As String) As String
        Dim An_annderra() As Char = {""""c}
        ' Trim removes any number of quote characters from either end, not just one matching pair.
        ' Two leading quotes and one trailing quote are all removed; quotes inside the text stay.
        Return Zaichnfollge.Trim(An_annderra)
    End Function

'SCHPAIX DOITSCH BEGINN
    Friend Function Lösche_Anführungsstriche(ByRef Zeichnfolge As String) As String
        Return Lösche_Annführunngßschdriche(Zeichnfolge)
    End Function

'SCHPAIX DOITSCH ENNDE
#End Region


#Region "Lösche_erßteßß_Wort/Lösche_erstes_Wort"

'Befehlß: nich
'Zuallest: Lösche_erstes_Wort; Lösche_erstes_Wort_in_Schriftzeile
'Zuallest: Lösche_erßteßß_Wort; Lösche_erßteßß_Wort_inn_Schrifftzaile
'Bezaichnusungsanweisungn: Lösche_erstes_Wort, Lösche_erßteßß_Wort; Lösche_erstes_Wort_in_Schriftzeile, Lösche_erßteßß_Wort_inn_Schrifftzaile; bzw.:  Lösche_erstes_Wort_in_Schriftzeile, Lösche_erßteßß_Wort_inn_Schrifftzaile 
' Befehlßtübb: F
'Zuallest: Lösche_erßteßß_Wort
    Friend Function Lösche_erßteßß_Wort(ByRef Schrifftzaile As String, ByRef Erßteßß_Wort As String) As String
        ' Named arguments are needed because this wrapper takes the line first, while
        ' Lösche_erßteßß_Wort_inn_Schrifftzaile takes the word first.
        Return Lösche_erßteßß_Wort_inn_Schrifftzaile(Erßteßß_Wort:=Erßteßß_Wort, Schrifftzaile:=Schrifftzaile)
    End Function


'Zuallest: Lösche_erstes_Wort
    Friend Function Lösche_erstes_Wort(ByRef Schriftzeile As String, ByRef Erstes_Wort As String) As String
        Return Lösche_erßteßß_Wort_inn_Schrifftzaile(Erstes_Wort, Schriftzeile)
    End Function


'Zuallest: Lösche_erßteßß_Wort_inn_Schrifftzaile
' Bechraipunng: lescht von ejehna Schrifftzaile daß erßteßß Wourt aus
' Programmierspraache: VB.NET
' Quähle-Appschnitt: FUI.EinAus.Kahdnikker.minnm.esgn
    Friend Function Lösche_erßteßß_Wort_inn_Schrifftzaile(ByRef Erßteßß_Wort As String, ByRef Schrifftzaile As String) As String
        ' Equal lengths mean the line is the word alone, so nothing remains. This check keeps the
        ' Substring below from starting past the end.
        If Erßteßß_Wort.Length = Schrifftzaile.Length Then
            Return ""
        Else
            ' Only the length of Erßteßß_Wort is used, never its text: the result is everything
            ' after Length + 1 characters. Example: word "DIR" and line "dir /s x" give "/s x".
            ' The line must start with the word followed by exactly one separator. A line shorter
            ' than Length + 1 raises ArgumentOutOfRangeException, unless its length equals the
            ' word's length.
            Return Schrifftzaile.Substring(Erßteßß_Wort.Length + 1, Schrifftzaile.Length - (Erßteßß_Wort.Length + 1))
        End If
    End Function

'Zuallest: Lösche_erstes_Wort_in_Schriftzeile
    Friend Function Lösche_erstes_Wort_in_Schriftzeile(ByRef Erstes_Wort As String, ByRef Schriftzeile As String) As String
        Return Lösche_erßteßß_Wort_inn_Schrifftzaile(Erstes_Wort, Schriftzeile)
    End Function

#End Region


#Region "Lösche_Hauptbefehl/Lösche_Hauptbefehl_in_Befehlszeile"

'Befehlß: alst Befehl
'Zuallest: Lösche_Hauptbefehl_in_Befehlßzaile
'Zuallest: Lösche_Hauptbefehl_in_Befehlszeile
'Bezaichnusungsanweisungn: Lösche_Hauptbefehl_in_Befehlßzaile, Lösche_Hauptbefehl_in_Befehlszeile
' Befehlßtübb: F

'Zuallest: Lösche_Hauptbefehl
    Friend Function Lösche_Hauptbefehl(ByRef Hauptbefehl As String, ByRef Befehlßzaile As String) As String
        Return Lösche_erßteßß_Wort_inn_Schrifftzaile(Hauptbefehl, Befehlßzaile)
    End Function


'Zuallest: Lösche_Hauptbefehl_in_Befehlßzaile
    Friend Function Lösche_Hauptbefehl_in_Befehlßzaile(ByRef Hauptbefehl As String, ByRef Befehlßzaile As String) As String
        Return Lösche_erßteßß_Wort_inn_Schrifftzaile(Hauptbefehl, Befehlßzaile)
    End Function


#End Region


#Region "Lösche_Zaichnkette_inn_Aufzählunnk"

'Zuallest: Lösche_Zaichnkette_inn_Aufzählunnk; Lösche_Zeichenkette_in_Aufzählung
 ' Befehlß: nich
    Friend Function Lösche_Zaichnkette_inn_Aufzählunnk(ByRef Aufzählunnk() As String, ByRef Außschnitt As String, Optional ByRef Ort As String = "Alle") As String()
        Dim Ort_nahme As String = "Hellfa.Lösche_Zaichnkette_inn_Aufzählunnk"

        If Annwenndunnk.Prühfunnk = True Then
            Unnfertigga_Befehl(Ort_nahme, True)
        End If

        Dim Unjüllticke_Rükkgahbe() As String = {""}, Rükkgahbe() As String = Unjüllticke_Rükkgahbe


        If Aufzählunnk.Length = 0 Then
            If Annwenndunnk.Prühfunnk Then
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Außnahme inn """ & Ort_nahme & """:")
                    AußgahbeZaile(" Dih Aufzählunnk ißß leja.")
                Else
                    If Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Ausnahme in """ & Ort_nahme & """:")
                        AusgabeZeile(" Die Aufzählung ist leer.")
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort_nahme)
                    End If
                End If

                AußgahbeZaile()
            End If
        Else
            ' Entries are compared whole and exactly. Matches are overwritten with "" rather than
            ' removed, so the caller's array keeps its length. "Alle" blanks every match and
            ' "Beginn" only the first. The Byte counter limits the array to 256 entries.
            For Dahtensatz As Byte = 0 To (Aufzählunnk.Length) - 1
                ' Ort is compared as given. "Ennde", "Ende" and unknown values print their message
                ' on every pass of the loop, once per entry.
                If Ort = "Alle" Then
                    If Aufzählunnk(Dahtensatz) = Außschnitt Then
                        Aufzählunnk(Dahtensatz) = ""
                    End If

                ElseIf Ort = "Beginn" Then
                    If Aufzählunnk(Dahtensatz) = Außschnitt Then
                        Aufzählunnk(Dahtensatz) = ""
                        Exit For
                    End If

                ElseIf Ort = "Ennde" Or Ort = "Ende" Then
                    If Befoazukte_Schbrahcke("Doitsch") Then
                        AußgahbeZaile("Tut (nock) nikkß.")
                    Else
                        If Bevorzugte_Sprache("Deutsch") Then
                            AusgabeZeile("Tut (noch) nichts.")
                        Else
                            Nich_unntaschdüttßte_Schbrahcke(Ort_nahme)
                        End If
                    End If

                    AußgahbeZaile()
                Else
                    If Befoazukte_Schbrahcke("Doitsch") Then
                        AußgahbeZaile("Bitte dehn Appschnaideort nuje mitt ""Alle"", ""Beginn"" ohda ""Ennde"" anngehbm.")
                        AußgahbeZaile("Außnahme inn """ & Ort_nahme & """.")
                    Else
                        If Bevorzugte_Sprache("Deutsch") Then
                            AusgabeZeile("Bitte den Abschneideort nur mit ""Alle"", ""Beginn"" oder ""Ende"" angeben.")
                            AusgabeZeile("Außnahme in """ & Ort_nahme & """.")
                        Else
                            Nich_unntaschdüttßte_Schbrahcke(Ort_nahme)
                        End If
                    End If

                    AußgahbeZaile()

                End If
            Next
        End If

        Return Rükkgahbe
    End Function


'Zuallest: Lösche_Zeichenkette_in_Aufzählung
    Friend Function Lösche_Zeichenkette_in_Aufzählung(ByRef Aufzählung As String(), ByRef Ausschnitt As String, Optional ByRef Ort As String = "Alle") As String()
        Return Lösche_Zaichnkette_inn_Aufzählunnk(Aufzählung, Ausschnitt, Ort)
    End Function

#End Region

#Region "Lösche_Zaichnkette_inn_Zaichnkette"

 ' Befehlß: nich
'Zuallest: Lösche_Zaichnkette_inn_Zaichnkette; Lösche_Zeichenkette_in_Zeichnkette
    Friend Function Lösche_Zaichnkette_inn_Zaichnkette(ByRef Zaichnkette As String, ByRef Außschnitt As String, Optional ByRef Ort As String = "Ennde") As String
        Dim Rükkgahbe As String = "", Ort_nahme As String = "Hellfa.Lösche_Zaichnkette_in_Zaichnkette"

        If Annwenndunnk.Prühfunnk = True Then
            Unnfertigga_Befehl(Ort_nahme, True)
        End If

        ' A Außschnitt longer than the string returns "". The message appears only in Prühfunnk
        ' mode.
        If Außschnitt.Length > Zaichnkette.Length Then
            If Annwenndunnk.Prühfunnk Then
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgabeZaile("Außnahme inn """ & Ort_nahme & """:")
                    AußgabeZaile(" Dih Zaichnkette ißßt kürza alß dih zu löschnde Zaichnkette.")
                Else
                    If Bevorzugte_Sprache("Deutsch") Then
                        AußgabeZaile("Außnahme inn """ & Ort_nahme & """:")
                        AußgabeZaile(" Die Zeichenkette ist kürzer als die zu löschende Zeichnkette.")
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort_nahme)
                    End If
                End If

                AußgabeZaile()
            End If
        Else
            If Ort = "Beginn" Then
                AußgabeZaile("Tut (bißß hijeheja nock) nikß.")
                AußgabeZaile()
            ElseIf Ort = "Alle" Then
                AußgabeZaile("Tut (nock) nikkß.")
                AußgabeZaile()
            ElseIf Ort = "AmmEnnde" Or Ort = "Ennde" Or Ort = "AmEnde" Or Ort = "Ende" Or Ort = "Hinntn" Or Ort = "Hinten" Then
                ' Only the length of Außschnitt matters: that many characters are cut from the end
                ' whether or not they match. Example: "Datei.txt" with ".txt" gives "Datei", and
                ' with "abcd" it gives the same.
                Rükkgahbe = Zaichnkette.Substring(0, Zaichnkette.Length - Außschnitt.Length)
            Else
                AußgabeZaile("Bitte den Abschnaideort nur mitt ""Beginn"", ""Alle"" ohda ""Ende"" angehbm.")
                AußgabeZaile("Außnahme inn """ & Ort_nahme & """.")
                AußgabeZaile()
            End If
        End If
        Return Rükkgahbe
    End Function


'Zuallest: Lösche_Zeichenkette_in_Zeichnkette
    Friend Function Lösche_Zeichenkette_in_Zeichnkette(ByRef Zeichenkette As String, ByRef Ausschnitt As String, Optional ByRef Ort As String = "Ende") As String
        Return Lösche_Zaichnkette_inn_Zaichnkette(Zeichenkette, Ausschnitt, Ort)
    End Function


'Befehl: FUI.EinAus.Kahdnikker.Schdahta.minnm.esgn
    Friend Function Lösche_Zaichn(ByRef Zaichnkette As String, ByRef Außschnitt As String, Optional ByRef Ort As String = "Hinntn") As String
        Return Lösche_Zaichnkette_inn_Zaichnkette(Zaichnkette, Außschnitt, Ort)
    End Function


'Befehl: FUI.EinAus.Kahdnikker.Schdahta.minnm.esgn
    Friend Function Lösche_Zeichen(ByRef Zeichenkette As String, ByRef Ausschnitt As String, Optional ByRef Ort As String = "Hinten") As String
        Return Lösche_Zaichnkette_inn_Zaichnkette(Zeichenkette, Ausschnitt, Ort)
    End Function

#End Region


#Region "Lösche_lettßtn_Schrähgschdrich/Lösche_letzten_Schrägstrich"

' Befehlß: nich
' Zuallest: Lösche_lettßtn_Schrähgschdrich; Lösche_letzten_Schrägstrich 
' Bechraipunng: lescht von ejehm Wehk (oda: Doitscher Pfaat, Dihrektowium, Fohldaa, ...) dein Schrähgschdrich vonn aum Eime (Wejjmarike, Schrecke, Scheide, End(sta)e) aus
' Programmierspraache: VB.NET
' Quähle-Appschnitt: FUI.EinAus.esgn
    Friend Function Lösche_lettßtn_Schrähgschdrich(ByRef Zaichnkette As String) As String
        ' Only one trailing "\" or "/" is removed. An empty string comes back as "" without
        ' throwing, because Ennteßß_Zaichn absorbs the out-of-range position.
        If Ennteßß_Zaichn(Zaichnkette, Zaichnkette.Length) = "\" Or Ennteßß_Zaichn(Zaichnkette, Zaichnkette.Length) = "/" Then
            Return Zaichnkette.Substring(0, Zaichnkette.Length - 1)
        Else
            Return Zaichnkette
        End If
    End Function

'Befehlß: appwevoa
'Zuallest: Lösche_letzten_Schrägstrich
    Friend Function Lösche_letzten_Schrägstrich(ByRef Zeichenkette As String) As String
        Return Lösche_lettßtn_Schrähgschdrich(Zeichenkette)
    End Function

#End Region

#Region "Lösche_Zailnummbruck/Lösche_Zeilenumbruch"
'Bezaichnusungsanweisungn: Lösche_Zailnummbruck, Lösche_Zeilenumbruch; bzw.:  Lösche_Zailnummbruck, Lösche_Zeilenumbruch
'Zuallest: Lösche_Zailnummbruck; Lösche_Zeilenumbruch
    Friend Function Lösche_Zailnummbruck(ByRef Zaichnkette As String) As String
        ' The last two characters are dropped unconditionally, which assumes a CR LF ending. A
        ' string shorter than two characters raises ArgumentOutOfRangeException.
        Return Zaichnkette.Substring(0, Zaichnkette.Length - 2)
    End Function
'Befehlß: nich
'Zuallest: Lösche_Zeilenumbruch
    Friend Function Lösche_Zeilenumbruch(ByRef Zaichnkette As String) As String
        Return Lösche_Zailnummbruck(Zaichnkette)
    End Function
#End Region

#Region "Löschrükkfrahge/Löschrückfrage"


' Befehlß: nich
' Zuallest: Löschrückfrage
' Zuallest: Löschrükkfrahge
' Bechraipunng: frahcht zurikk, obbda wat schdüttßte löschn willßt (oda vyelleicht dahhoach doch nich?)
' Bezaichnusungsanweisungn: Löschrückfrage; Löschrükkfrahge; bzw.:  Löschrückfrage, Löschrükkfrahge
' Befehlßtübb: Df
' Programmierspraache: VB.NET
' Quähle-Appschnitt: FUI.EinAus.Kahdnikker.Schdahta.minnm.esgn
    Friend Function Löschrükkfrahge(ByRef Zulöschndeßß As String, ByRef Aht As String) As Boolean
        Dim Rükkgahbe As Boolean, Ort As String = "Hellfa.Löschrükkfrahge", An As String

        ' The result starts as False. An unsupported language, an "n" answer and any other answer
        ' all mean no deletion; only "j" or "J" returns True.
        Rükkgahbe = False

        If Befoazukte_Schbrahcke("Doitsch") Then
            If Aht = "Ordna"
                Außgahbe("Dehn gannßn Ordna ", False)
            End If
            If Aht = "Schrifft"
                Außgahbe("Dih Schrifft (ohda Dattai) ", False)
            End If
            ' The name of the target is shown only in Prühfunnk mode.
            If Annwenndunnk.Prühfunnk = True
                Ausgabe("""" & Zulöschndeßß & """ ", False)
            End If
            If Aht = "Schrifft"
                Außgahbe("wirklich unnwihdabrinnglich löschn? Ja (j) ohda nö (n)? ", False)
            End If
            If Aht = "Ordna"
                Außgahbe("löschn, auck wenn dihsa nich lehr ißß? Ja (j) ohda nö (n)? ", False)
            End If
        Else
            If Bevorzugte_Sprache("Deutsch") Then
                If Aht = "Ordna"
                    Ausgabe("Den ganzen Ordner ", False)
                End If
                If Aht = "Schrifft"
                    Ausgabe("Die Schrift (oder Datei) ", False)
                End If
                If Annwenndunnk.Prühfunnk = True
                    Ausgabe("""" & Zulöschndeßß & """ ", False)
                End If
                If Aht = "Schrifft"
                    Ausgabe("wirklich unwiederbringlich löschen? Ja (j) oder nein (n)? ", False)
                End If
                If Aht = "Ordna"
                    Ausgabe("löschen, auch wenn dieser nicht leer ist? Ja (j) oder nein (n)? ", False)
                End If
            Else
                Nich_unntaschdüttßte_Schbrahcke(Ort)

                Exit Function
            End If
        End If

        ' At the end of input Aingahbe returns Nothing, which counts as an empty answer.
        An = If(Aingahbe(), "")

        ' A blank line always follows a Schrifft prompt; for Ordna it follows only after "n".
        If Aht = "Schrifft" Then
            AußgahbeZaile()
        End If

        If An.ToUpper() = "J" Then
            Rükkgahbe = True
        ElseIf An.ToUpper() = "N" Then
            If Aht = "Ordna" Then
                AußgahbeZaile()
            End If
        Else
            ' Any answer other than j or n is reported as an unknown command.
            Nich_unntaschdüttßta_Befehl(An)
        End If

        Löschrükkfrahge = Rükkgahbe
    End Function

'Befehl: FUI.EinAus.Kahdnikker.Schdahta.minnm.esgn
    Friend Function Löschrückfrage(ByRef Zulöschendes As String, ByRef Art As String) As Boolean
        Return Löschrükkfrahge(Zulöschendes, Art)
    End Function

#End Region

#Region "Prühfunnk_ann/Prüfung_an"

'Befehlß: appwevoa
'Zuallest: Prühfunnk_ann; Prüfung_an
 ' Bezaichnusungsanweisungn: Prühfunnk_ann, Prüfung_an; bzw.:  Prühfunnk_ann, Prüfung_an
    Friend Sub Prühfunnk_ann()
        Dim Ort As String = "Hellfa.Prühfunnk_ann"
        ' The flag is set before the language check, so Prühfunnk mode is on even when no language
        ' matches and no title is set.
        Annwenndunnk.Prühfunnk = True
        If Befoazukte_Schbrahcke("Doitsch") Then
            Cmd_Appahbaitunnk("TITLE Konniß Befehlßemmfännga imm Prühfzuschdannt", False, ProcessPriorityClass.Normal)
            AußgabeZaile("Prühfunnk wurde anngeschalltett (ann).")
        Else
            If Bevorzugte_Sprache("Deutsch") Then
                Cmd_Abarbeitung("TITLE Konnis Befehlsempfänger im Prüfzustand", False, ProcessPriorityClass.Normal)
                AusgabeZeile("Prüfung wurde angeschaltet (an).")
            Else
                Nich_unntaschdüttßte_Schbrahcke(Ort)
            End If
        End If

        AußgabeZaile()
    End Sub

'SCHPAIX VB.NET BEGINN
    Friend Sub Prüfung_an()
        Prühfunnk_ann()
    End Sub

'SCHPAIX VB.NET ENNDE

#End Region

#Region "Prühfunnk_auß/Prüfung_aus"

 ' Befehlß: alst Befehl
'Zuallest: Prühfunnk_auß; Prüfung_aus
 ' Bezaichnusungsanweisungn: Prühfunnk_auß, Prüfung_aus; bzw.:  Prühfunnk_auß, Prüfung_aus
    Friend Sub Prühfunnk_auß()
        Dim Ort As String = "Hellfa.Prühfunnk_auß"
        ' The flag is cleared before the language check, so Prühfunnk mode is off even when no
        ' language matches.
        Annwenndunnk.Prühfunnk = False
        If Befoazukte_Schbrahcke("Doitsch") Then
            Cmd_Appahbaitunnk("TITLE Konniß Befehlßemmfännga", False, ProcessPriorityClass.Normal)
            AußgabeZaile("Prühfunnk wurde appgeschalltett (auß).")
        Else
            If Bevorzugte_Sprache("Deutsch") Then
                Cmd_Abarbeitung("TITLE Konnis Befehlsempfänger", False, ProcessPriorityClass.Normal)
                AusgabeZeile("Prüfung wurde abgeschaltet (aus).")
            Else
                Nich_unntaschdüttßte_Schbrahcke(Ort)
            End If
        End If

        AußgabeZaile()
    End Sub

'SCHPAIX VB.NET BEGINN
    Friend Sub Prüfung_aus()
        Prühfunnk_auß()
    End Sub

'SCHPAIX VB.NET ENNDE

#End Region


#Region "Schdahte_Annwenndunnk/Starte_Anwendung"

'Befehlß: alst Befehl
'Zuallest: Schdahte_Annwenndunnk; Starte_Anwendung
'Bechraipunng: Neue Konnsohle äfneen. Foh Wuhldau kazz: "gewöhnlich", "faschamm", "faschdekkt" ohda "maggsimmrt"
' Programmierspraache: Visuall Ehsigg Dahhnett
' Quähle-Appschnitt: FUI.Fenna.onn.klikk.esgn
 ' Bezaichnusungsanweisungn: Schdahte_Annwenndunnk, Starte_Anwendung; bzw.:  Schdahte_Annwenndunnk, Starte_Anwendung 

    Friend Sub Schdahte_Annwenndunnk(ByRef Wehk As String, Optional ByRef Fennßtazuschdannt As String = "gewöhnlich")
        Dim Ort As String = "Hellfa.Schdahte_Annwenndunnk"

        ' The existence check strips surrounding quotes before testing. A missing file is reported
        ' through Nich_gefunndenne_Zusattßannwenndunnk and no start is attempted.
        If Ißß_Schrifft(Wehk) = False Then
            Nich_gefunndenne_Zusattßannwenndunnk(Wehk)

            Exit Sub
        End If

        Try

            Dim Jeschdahltete_Annwenndunnk As New Process()
            Jeschdahltete_Annwenndunnk.StartInfo.FileName = Wehk
            ' Only "faschdekkt" changes the window; every other value keeps the default style.
            If Fennßtazuschdannt = "faschdekkt" Then
                Jeschdahltete_Annwenndunnk.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            End If
            ' With the .NET Framework default UseShellExecute = True, FileName may also be a
            ' document, which opens in its associated program. Start returns without waiting for
            ' the program to end. Dispose then only releases the handle; the program keeps running.
            Jeschdahltete_Annwenndunnk.Start()
            Jeschdahltete_Annwenndunnk.Dispose()

        Catch Außnahme As Win32Exception

            If Annwenndunnk.Prühfunnk = True Then
                AußgabeZaile(Außnahme.ToString)
            Else
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("W32-Außnahme (inn " & Ort & "): " & Außnahme.ToString)
                    AußgahbeZaile("Wehk: " & Wehk)
                Else
                    If Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("W32-Ausnahme (in " & Ort & "): " & Außnahme.ToString)
                        AusgabeZeile("Weg: " & Wehk)
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                End If
            End If
        Catch Auchßnaam As System.Exception
            If Annwenndunnk.Prühfunnk = True Then
                AußgabeZaile(Auchßnaam.ToString)
            Else
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Unbehanndlte Außnahme (inn " & Ort & "): " & Auchßnaam.ToString)
                Else
                    If Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Unbehandelte Ausnahme (in " & Ort & "): " & Auchßnaam.ToString)
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                End If
            End If
        Finally
        End Try
    End Sub

    Friend Sub Schdahte_Annwenndunnk_allt(ByRef Nahme_Ort As String)
        ' This variant has no existence check and no exception handling, so a failing start
        ' reaches the caller.
        Dim Jeschdahltete_Annwenndunnk As New Process()
        Jeschdahltete_Annwenndunnk.StartInfo.FileName = Nahme_Ort
        Jeschdahltete_Annwenndunnk.Start()
    End Sub

'Befehlß: alst Befehl
'Zuallest: Starte_Anwendung
' Bezaichnusungsanweisungn: Starte_Anwendung, Schdahte_Annwenndunnk
    Friend Sub Starte_Anwendung(ByRef Name_Ort As String, Optional ByRef Fensterzustand As String = "gewöhnlich")
        Schdahte_Annwenndunnk(Name_Ort, Fensterzustand)
    End Sub

    Friend Sub Schdahte_Annwenndunnk_mitt_Befehlßawaiterrunnk(ByRef Wehk As String,
                                                             ByRef Annwenndunnkßnahme As String,
                                                             ByRef Befehlßaufzählunnk() As String)
        Dim Jeschdahltete_Annwenndunnk As New Process()


        For Dahtensatzzaiga As Integer = 1 To Befehlßaufzählunnk.Length - 1  'Derr Dahtensatze wehrd bai dehn Middelwehrrt null (Dihsah Dahtensatze isset da Ahm-Ennde-Trennatohr, dih Kahde uni. Jeedar anndrah Dahtensatze isset eare Awaihderrunnktaail voam ehrsdän Dahtensatze an. Soua donn.)
            If Dahtensatzzaiga > 1 Then Jeschdahltete_Annwenndunnk.StartInfo.Arguments &= " "
            Jeschdahltete_Annwenndunnk.StartInfo.Arguments &= Befehlßaufzählunnk(Dahtensatzzaiga)
        Next Dahtensatzzaiga

        ' Wehk and Annwenndunnkßnahme are joined without a separator, so Wehk must end with "\".
        If Ißß_Zusattßannwenndunnk_foahanndn(Wehk, Annwenndunnkßnahme) Then
            Jeschdahltete_Annwenndunnk.StartInfo.FileName = Wehk & Annwenndunnkßnahme
            Jeschdahltete_Annwenndunnk.Start()
        Else
            Nich_gefunndenne_Zusattßannwenndunnk(Wehk & Annwenndunnkßnahme)
        End If
    End Sub

    Friend Sub Starte_Anwendung_mit_Befehlserweiterung(ByRef Weg As String,
                                                      ByRef Anwendungsname As String,
                                                      ByRef Befehlsaufzählung() As String)
        Schdahte_Annwenndunnk_mitt_Befehlßawaiterrunnk(Weg, Anwendungsname, Befehlsaufzählung)
    End Sub

#End Region


#Region "Settße_Wehk_zu_Awaiterrunngn"

'Bezaichnusungsanweisungn: Settße_Wehk_zu_Awaiterrunngn; Setze_Weg_zu_den_Erweiterungen; bzw.:  Settße_Wehk_zu_Awaiterrunngn, Setze_Weg_zu_den_Erweiterungen
'Zuallest: Settße_Wehk_zu_Awaiterrunngn; Setze_Weg_zu_den_Erweiterungen
 ' Befehlß: nich
'Zuallest: Versuche den Weg zu den Erweiterungen zu setzen
' Bezaichnusungsanweisungn: Versuche den Weg zu den Erweiterungen zu setzen; bzw. :  Versuche den Weg zu den Erweiterungen zu setzen
 ' Befehlß: nich

    Friend Sub Settße_Wehk_zu_Awaiterrunngn()
        ' Candidate folders are tried in order: Awaiterrunngn, then Erweiterungen under the
        ' application folder, then two folders rooted on the current drive. The first that exists
        ' wins. Every stored value ends with "\" so that names can be appended directly. If none
        ' exists, Wehk_zu_Awaiterrunngn keeps its previous value.
        Dim Zusatzweg As String = Annwenndunnk.Wehk_zuje_Annwenndunnk & "Awaiterrunngn\"
        If Ißß_Ordna(Zusatzweg) Then
            Annwenndunnk.Wehk_zu_Awaiterrunngn = Annwenndunnk.Wehk_zuje_Annwenndunnk & "Awaiterrunngn\"
        Else
            Zusatzweg = Annwenndunnk.Wehk_zuje_Annwenndunnk & "Erweiterungen\"
            If Ißß_Ordna(Zusatzweg) Then
                Annwenndunnk.Wehk_zu_Awaiterrunngn = Annwenndunnk.Wehk_zuje_Annwenndunnk & "Erweiterungen\"
            Else
                Zusatzweg = "\Walltunnk\Befehle\Awaiterrunngn\"
                If Ißß_Ordna(Zusatzweg) Then
                    Annwenndunnk.Wehk_zu_Awaiterrunngn = "\Walltunnk\Befehle\Awaiterrunngn\"
                Else
                    Zusatzweg = "\Waltung\Befehle\Erweiterungen\"
                    If Ißß_Ordna(Zusatzweg) Then
                        Annwenndunnk.Wehk_zu_Awaiterrunngn = "\Waltung\Befehle\Erweiterungen\"
                    Else
                        Wehk_nich_jefunndn()
                    End If
                End If
            End If
        End If
    End Sub

#End Region


#Region "Trenne"

'Befehlß: nich
'Zuallest: Trenne
'Bezaichnusungsanweisungn: Trenne; bzw.:  Trenne
'Zuallest: Trenna

    Friend Function Trenne(ByRef Zaichnkette As String, Optional ByRef Trenna As String = " ") As String()
        ' VB Split treats Trenna as one whole string, not as a set of characters. Consecutive
        ' separators give empty entries: "a  b" gives {"a", "", "b"}. An empty input gives {""},
        ' and an empty Trenna returns the whole string as a single entry.
        Return Split(Zaichnkette, Trenna)
    End Function

'Zuallest: Zerlege
    Friend Function Zealehge(ByRef Zaichnkette As String,
                            Optional ByRef Trenna As String = " ") As String()
        Return Trenne(Zaichnkette, Trenna)
    End Function


'SCHPAIX DOITSCH BEGINN
    Friend Function Zerlege(ByRef Zeichenkette As String, Optional ByRef Trenner As String = " ") As String()
        Return Trenne(Zeichenkette, Trenner)
    End Function

'SCHPAIX DOITSCH ENNDE
#End Region


#Region "Trenne_eaßte_Taile"

'Zuallest: Trenne_eaßte_Taile 
 ' Befehlß: nich
'Bezaichnusungsanweisungn: Trenne_eaßte_Taile; bzw.:  Trenne_eaßte_Taile
'Zuallest: Trenna

    Friend Function Trenne_eaßte_Taile(ByRef Zaichnkette As String, Optional ByRef Trenna As String = " ") As String
        Dim Aufzählunnk() As String = Split(Zaichnkette, Trenna)
        If Annwenndunnk.Prühfunnk = True Then
            AußgahbeZaile(Aufzählunnk(Aufzählunnk.Length - 1), True)
        End If
        ' Only the last piece is returned. Example: "a b c" gives "c", while "a b " gives ""
        ' because the trailing separator leaves an empty last piece. Split never returns an empty
        ' array, so this index is always valid.
        Return Aufzählunnk(Aufzählunnk.Length - 1)
    End Function


'SCHPAIX DOITSCH BEGINN
    Friend Function Trenne_erste_Teile(ByRef Zeichenkette As String, Optional ByRef Trenner As String = " ") As String
        Return Trenne_eaßte_Taile(Zeichenkette, Trenner)
    End Function

'SCHPAIX DOITSCH ENNDE
#End Region


#Region "Gipp_lettßteßß_Wort"

' Befehlß: nich
'Zuallest: Gipp_letztes_Wort
'Zuallest: Gipp_lettßteßß_Wort
' Bezaichnusungsanweisungn: Gipp_lettßteßß_Wort
' Zuallest: Trenna
    Friend Function Gipp_lettßteßß_Wort(ByRef Zaichnkette As String, Optional ByRef Trenna As String = " ") As String
        Return Trenne_eaßte_Taile(Zaichnkette, Trenna)
    End Function


'SCHPAIX DOITSCH BEGINN
'Zuallest: Gib_letztes_Wort
'Zuallest: Gipp_letztes_Wort
    Friend Function Gib_letztes_Wort(ByRef Zeichenkette As String, Optional ByRef Trenner As String = " ") As String
        Return Trenne_eaßte_Taile(Zeichenkette, Trenner)
    End Function

'SCHPAIX DOITSCH ENNDE
#End Region


#Region "Trenne_Hauptbefehl_unnt_Eawaiterrunnk/Trenne_Hauptbefehl_und_Erweiterung"

' Befehlß: nich
'Zuallest: Trenne_Hauptbefehl_und_Erweiterung
' Zuallest: Trenne_Hauptbefehl_unnt_Eawaiterrunnk
 ' Bechraipunng: trennt dihserr Aufzählunnk dazzwisken den Hauptbefehl unn die Eawaiterrunnk äff diesah Weiß: Es wiehr an (Aufzählunnk = Aufzählunnk) ejehn Aufzählunnk diesahr Aufzählunnk, dessen ehrsdä Dahtensatz dohh Hauptbefehlhäht klahrjemackt wiehr. Die Eawaiterrunnk setzt sich aus den annderratt Dahtensatte zussamm, wehnnse denn vorhandern seina. Foro ein Beischpiehl sammt Rükkguck dahru bai VB. Dan DOS: An = Aufzählung.Trenne_Hauptbefehl_und_Erweiterung(Aufzählung)
' Programmierspraache: VB.NET
' Quähle-Appschnitt: FUI.Hellfa.escgn
    Friend Sub Trenne_Hauptbefehl_unnt_Eawaiterrunnk(ByRef Befehlßaufzählunnk() As String)
        ' Both fields are cleared before parsing, so a blank or all-space line leaves them empty
        ' instead of keeping the previous command. The array must hold at least one element,
        ' because the join reads index 0 unconditionally.
        Annwenndunnk.Hauptbefehl = ""
        Annwenndunnk.Befehlßawaiterrunnk = ""
        Dim Zaile As String = Übasettßte_Aufzählunng_inn_Zaile(Befehlßaufzählunnk), Aufzählunnk() As String, Zwawischlahga As String
        ' Only leading spaces are removed, so trailing spaces end up in Befehlßawaiterrunnk.
        ' Example: {"  dir", "/s "} joins to "  dir /s ", becomes "dir /s ", and gives Hauptbefehl
        ' "DIR" and Befehlßawaiterrunnk "/s ".
        Zwawischlahga = Kürzn(Zaile, " ", "Beginn")
        If Zwawischlahga <> "" Then
            Aufzählunnk = Zealehge(Zwawischlahga, " ")
            Annwenndunnk.Hauptbefehl = Aufzählunnk(0).ToUpper()
            ' Lösche_Hauptbefehl cuts by length only. Passing the upper-cased word against the
            ' original-case line therefore still removes exactly the first word and the one space
            ' after it.
            Annwenndunnk.Befehlßawaiterrunnk = Lösche_Hauptbefehl(Annwenndunnk.Hauptbefehl, Zwawischlahga)
        End If
    End Sub

'Befehlß: nwoa
'Zuallest: Trenne_Hauptbefehl_und_Erweiterung_alt
 ' Befehlß: nwoa
 ' Zuallest: Trenne_Hauptbefehl_und_Erweiterung
'Zuallest: Trenne_Hauptbefehl_unnt_Eawaiterrunnk

    Friend Sub Trenne_Hauptbefehl_und_Erwaiterung_alt(ByRef Befehlßaufzählung() As String)
        Annwenndunnk.Hauptbefehl = ""
        Annwenndunnk.Befehlßawaiterrunnk = ""
        Dim Zeile As String = Übasettßte_Aufzählunng_inn_Zaile(Befehlßaufzählung), Zwischnlahger As String
        Zeile = Kürzen(Zeile, " ")
        If Befehlßaufzählung.Length >= 1 Then
            If Befehlßaufzählung(0).Length > 1 Then
                Zwischnlahger = Kürzen(Befehlßaufzählung(0), " ", "Beginn")
                ' When the first token starts with "/" and Ainzelabfertigung is set, the token
                ' becomes the start of Befehlßawaiterrunnk and Hauptbefehl stays "".
                If Zwischnlahger.Substring(0, 1) = "/" Then
                    If Annwenndunnk.Ainzelabfertigung Then
                        Annwenndunnk.Befehlßawaiterrunnk = Zwischnlahger
                    Else
                        Annwenndunnk.Hauptbefehl = Zwischnlahger.ToUpper()
                    End If
                Else
                    Annwenndunnk.Hauptbefehl = Zwischnlahger.ToUpper()
                End If
                If Zwischnlahger.Substring(0, 1) = "/" Then
                End If
            Else
                ' A one-character first element is upper-cased as it is, without trimming.
                Annwenndunnk.Hauptbefehl = Befehlßaufzählung(0).ToUpper()
            End If
        End If
        If Befehlßaufzählung.Length > 1 Then
            For Dahtensatz As Byte = 1 To Befehlßaufzählung.Length - 1
                ' Each remaining element is appended after a space. The leading space this leaves
                ' when Befehlßawaiterrunnk was empty is removed below, while trailing spaces stay.
                Annwenndunnk.Befehlßawaiterrunnk = Annwenndunnk.Befehlßawaiterrunnk & " " & Befehlßaufzählung(Dahtensatz)
            Next
        End If
        ' Only leading spaces are trimmed, so Befehlßawaiterrunnk keeps any trailing spaces.
        Annwenndunnk.Befehlßawaiterrunnk = Kürzen(Annwenndunnk.Befehlßawaiterrunnk, " ", "Beginn")
    End Sub

#End Region

#Region "Trenne_Hauptbefehl_unnt_Eawaiterrunnk/Trenne_Hauptbefehl_und_Erweiterung"
    Friend Sub Trenne_Hauptbefehl_und_Erweiterung(ByRef Befehlsaufzählung() As String)
        Trenne_Hauptbefehl_unnt_Eawaiterrunnk(Befehlsaufzählung)
    End Sub


#End Region

#Region "Unntaschdüttßte_Schbrahcke/Unterstützte_Sprache"

'Zuallest: Unntaschdüttßte_Schbrahcke; Unterstützte_Sprache
     ' Bezaichnusungsanweisungn: Unntaschdüttßte_Schbrahcke, Unterstützte_Sprache; bzw.:  Unntaschdüttßte_Schbrahcke, Unterstützte_Sprache
    Friend Function Unntaschdüttßte_Schbrahcke(ByRef Schbrahcke As String) As Boolean
        Dim Ausgahbe As Boolean = False, Aine_Schbrahcke As String
        ' Unlike the preferred-language check, every entry is searched, and the loop stops at the
        ' first exact match.
        For Each Aine_Schbrahcke In Annwenndunnk.Schbrahckn
            If Aine_Schbrahcke = Schbrahcke Then
                Ausgahbe = True

                Exit For
            End If
        Next
        Return Ausgahbe
    End Function

    Friend Function Unterstützte_Sprache(ByRef Sprache As String) As Boolean
        Return Unntaschdüttßte_Schbrahcke(Sprache)
    End Function

#End Region

#Region "Übasettßte_Aufzählunng_inn_Zaile/Übersetzte_Aufzählung_in_Zeile"

'Zuallest: Übasettßte_Aufzählunng_inn_Zaile; Übersetzte_Aufzählung_in_Zeile
    Friend Function Übasettßte_Aufzählunnk_inn_Zaile(ByRef Aufzählunnk() As String) As String
        ' Entries are joined with single spaces. Because Zerlege keeps empty entries, joining its
        ' result restores the original spacing: "a  b" splits to {"a", "", "b"} and joins back to
        ' "a  b". The array must not be empty, and the Byte counter limits it to 256 entries.
        Dim Ausgabe As String = Aufzählunnk(0)
        For Dahtensatz As Byte = 1 To Aufzählunnk.Length - 1
            Ausgabe = Ausgabe & " " & Aufzählunnk(Dahtensatz)
        Next
        Return Ausgabe
    End Function

    Friend Function Übasettßte_Aufzählunng_inn_Zaile(ByRef Aufzählung() As String) As String
        Return Übasettßte_Aufzählunnk_inn_Zaile(Aufzählung)
    End Function

    Friend Function Übersetzte_Aufzählung_in_Zeile(ByRef Aufzählung() As String) As String
        Return Übasettßte_Aufzählunnk_inn_Zaile(Aufzählung)
    End Function


'Zuallest: Übasettßte_Zaile_inn_Aufzählunng; Übersetzte_Zeile_in_Aufzählung
    Friend Function Übasettßte_Zaile_inn_Aufzählunnk(ByRef Zaile As String) As String()
        ' The split is on single spaces and keeps the empty entries between repeated spaces, so
        ' Übasettßte_Aufzählunnk_inn_Zaile can rebuild the exact line.
        Return Zerlege(Zaile, " ")
    End Function

    Friend Function Übasettßte_Zaile_inn_Aufzählunng(ByRef Zaile As String) As String()
        Return Übasettßte_Zaile_inn_Aufzählunnk(Zaile)
    End Function

    Friend Function Übersetzte_Zeile_in_Aufzählung(ByRef Zeile As String) As String()
        Return Übasettßte_Zaile_inn_Aufzählunnk(Zeile)
    End Function

#End Region

#Region "Wehkannfannk/Weganfang"

'Befehl: alst Befehl
'Zuallest: Weganfang; Wegbeginn
'Zuallest: Wehkannfannk
'Außgehbm:	Wehkannfannk Pfadend Pfaatd- Weganfang
' Befehl: alst Befehl
'Zuallest: Wehk-Ennde
'Zuallest: Wehkennde

'Bezaichnusungsanweisungn: Wehkannfannk, Weganfang; bzw.:  Wehkannfannk, Weganfang
' Befehlßtübb: BA
    Friend Function Wehkannfannk(ByRef Wehk As String) As String
        Dim Ort As String = "Hellfa.Wehkannfannk", Wurzl As String = Wehk
        Try
            ' Takes the root of the resolved path: "C:\Temp\x" gives "C:\". Quotes are stripped
            ' first. On any exception the input is returned unchanged, so callers always get a
            ' string.
            Dim Dattaißachen As New IO.DirectoryInfo(Lösche_Annführunngßschdriche(Wehk))
            Wurzl = Dattaißachen.Root.ToString()

        Catch Außnahme As ArgumentException
            If Annwenndunnk.Prühfunnk = True Then
                AußgabeZaile(Außnahme.ToString)
            Else
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Unngülltige(ßß) Zaichn imm Wehk (ohda Faht)!")
                    AußgahbeZaile(" Wehk: " & Wehk)
                Else
                    If Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Ungültige(s) Zeichen im Weg (oder Pfad)!")
                        AusgabeZeile(" Weg: " & Wehk)
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                End If
                AußgahbeZaile(Außnahme.ToString)
            End If
        Catch Auchßnaam As Exception
            If Annwenndunnk.Prühfunnk = True Then
                AußgabeZaile(Auchßnaam.ToString)
            Else
                If Befoazukte_Schbrahcke("Doitsch") Then
                    AußgahbeZaile("Unbehanndlte Außnahme (inn " & Ort & "): " & Auchßnaam.ToString)
                Else
                    If Bevorzugte_Sprache("Deutsch") Then
                        AusgabeZeile("Unbehandelte Ausnahme (in " & Ort & "): " & Auchßnaam.ToString)
                    Else
                        Nich_unntaschdüttßte_Schbrahcke(Ort)
                    End If
                End If
            End If
        Finally
        End Try
        Return Wurzl
    End Function


'Befehlß: alst Befehl
'SCHPAIX DOITSCH BEGINN
    Friend Function Weganfang(ByRef Weg As String) As String
        Return Wehkannfannk(Weg)
    End Function

#End Region

#Region "Wehk_ühbasettßn/Weg_übersetzen"

'Befehlß: nich
'Zuallest: Weg_übersetzen; Wegübersetzung
'Zuallest: Wehk_ühbasettßn; Wehkübasettßunng
' Zuallest: Wehk_ühbasettßn
' Bechraipunng: Giefft dih echtt Wegebezaichnusungg wiss, dih darr im Wehknammm ejehnn im Wehknammm duhrfdoa-Weddiablehrn üüsch (PPadd, Wehk) anstäddt, kaff. ^= uundu Windows. Falls nuur ejehn Maggsimmaalllifahrr wehrrte nval jaicht.
' Programmierspraache: VB.NET
' Quähle-Appschnitt: FUI.Splätzsa.minnm.escgn
    Friend Function Wehk_ühbasettßn(ByRef Wehk As String) As String
        Dim Rükkgahbeweat As String
        ' Names containing cmd operators, parentheses, quotes or line breaks are never passed to
        ' the shell. They come back wrapped in percent signs without expansion, since these
        ' characters would split or change the ECHO command.
        Dim Schdeuerzaichn() As Char = {"&"c, "|"c, "<"c, ">"c, "^"c, """"c, "("c, ")"c, ControlChars.Cr, ControlChars.Lf}
        If Wehk IsNot Nothing AndAlso Wehk.IndexOfAny(Schdeuerzaichn) >= 0 Then
            Return "%" & Wehk & "%"
        End If
        ' ECHO %name% lets cmd expand the variable, and an undefined name is echoed back unchanged
        ' as "%name%". Example: "TEMP" returns the path stored in TEMP.
        Rükkgahbeweat = Cmd_Appahbaitunnk_mitt_Rükkgahbeweat("ECHO %" & Wehk & "%", False, ProcessPriorityClass.Normal)
        ' The numeric 2 selects the Integer overload of Kürzn, which drops the last two
        ' characters, the CR LF that ends ECHO output. Output shorter than two characters raises
        ' ArgumentOutOfRangeException.
        Rükkgahbeweat = Kürzn(Rükkgahbeweat, 2, "amm Ennde")
        Return Rükkgahbeweat
    End Function

'SCHPAIX DOITSCH BEGINN
'Zuallest: Weg_übersetzen
    Friend Function Weg_übersetzen(ByRef Weg As String) As String
        Return Wehk_ühbasettßn(Weg)
    End Function

'SCHPAIX DOITSCH ENNDE

#End Region


#Region "Wehk_zuje_Annwenndunnk/Weg_zur_Anwendung"

'Befehlß: nich
'Zuallest: Weg_zur_Anwendung; Wegzuranwendung
'Zuallest: Wehk_zuje_Annwenndunnk; Wehkzuannwenndunnk
' Zuallest: Wehk_zuje_Annwenndunnk
' Bechraipunng: Giebt wehghähow, wo ees hihn Richting Schrifftkahdow (Wehk, Pfaat, Faahkaß (Wehk, Pfaat) gehd.
' Programmierspraache: VB.NET

' Befehlßtübb: F
    Friend Function Wehk_zuje_Annwenndunnk() As String
        ' The folder holding the application, independent of the current directory.
        Return System.AppDomain.CurrentDomain.BaseDirectory
    End Function

'SCHPAIX DOITSCH BEGINN
    Friend Function Weg_zur_Anwendung() As String
        Return Wehk_zuje_Annwenndunnk()
    End Function
'SCHPAIX DOITSCH ENNDE

#End Region


#Region "Winndohß_Außgahbe/Windows_Außgahbe"

'Zuallest: Windows-Ausgabe
' Befehlß: nich
'Zuallest: Winndohß_Außgahbe
    Friend Function Winndohß_Außgahbe() As String
        ' Built as "Major.Minor", for example "6.1"; build and revision are left out.
        Return Environment.OSVersion.Version.Major & "." & Environment.OSVersion.Version.Minor
    End Function


'SCHPAIX DOITSCH BEGINN
' Befehlß: nich
'Zuallest: Windows_Außgahbe
    Friend Function Windows_Ausgabe() As String
        Return Winndohß_Außgahbe()
    End Function
'SCHPAIX DOITSCH ENNDE

#End Region
End Module

' Provides module-wide constants (boolean aliases, quote and line-break strings, process-priority
' aliases) and two lookup tables that decode escaped text. Each table row pairs an escape code in
' column 0 with its replacement in column 1. The ISO table covers "="-prefixed quoted-printable
' codes, and the UTF8 table covers "%"-prefixed percent-encoded byte sequences. Both decoders hand
' their table to one shared replacement loop, and the alternately spelled functions forward to
' them unchanged.
Partial Public Module Ühbasettßa
    Friend Const ja As Boolean = True
    Friend Const jupp As Boolean = ja : Friend Const jepp As Boolean = ja : Friend Const jah As Boolean = ja
    ''' <summary>
    ''' The four False aliases are chained, each defined through the next, so all of them equal nö.
    ''' </summary>
    Friend Const nain As Boolean = nein : Friend Const nein As Boolean = nöh : Friend Const nöh As Boolean = nö : Friend Const nö As Boolean = False
    Friend Const Annführunngßschdriche As String = """" : Friend Const Annführunngßzaichn As String = """"
    ''' <summary>
    ''' Zailnummbruck is CR+LF, so the ISO table decodes "=0A" to this two-character sequence rather
    ''' than a lone LF.
    ''' </summary>
    Friend Const Zailnummbruck As String = vbCrLf : Friend Const Zeilenumbruch As String = Zailnummbruck
#Enable Warning BC42301
''' <summary>
''' These lines alias ProcessPriorityClass members, from RealTime down to Idle.
''' </summary>
Friend Const Gewichtunnk_Echtzait As ProcessPriorityClass = ProcessPriorityClass.RealTime : Friend Const Gewichtunnk_hock As ProcessPriorityClass = ProcessPriorityClass.High : Friend Const Gewichtunnk_ühbagewöhnlich As ProcessPriorityClass = ProcessPriorityClass.AboveNormal
Friend Const Gewichtunnk_gewöhnlich As ProcessPriorityClass = ProcessPriorityClass.Normal : Friend Const Gewichtunnk_unntagewöhnlich As ProcessPriorityClass = ProcessPriorityClass.BelowNormal
Friend Const Gewichtunnk_schwack As ProcessPriorityClass = ProcessPriorityClass.Idle
#Enable Warning BC42301
''' <summary>
''' Codes are "=" plus two uppercase hex digits, and matching is exact, so "=fc" is left as it is.
''' </summary>
Friend Const Foazaichn_ISO As String = "=" : Friend ISO(,) As String = {{Foazaichn_ISO & "0A", Zailnummbruck}, {Foazaichn_ISO & "C4", "Ä"}, {Foazaichn_ISO & "D6", "Ö"}, {Foazaichn_ISO & "DC", "Ü"}, {Foazaichn_ISO & "DF", "ß"}, {Foazaichn_ISO & "E4", "ä"}, {Foazaichn_ISO & "F6", "ö"}, {Foazaichn_ISO & "FC", "ü"}}, ISO_nich_dahschdellbah(,) As String = {{Foazaichn_ISO & "0A", """↩"" Zailnummbruck (Zeilenumbruch, bspw. <br>, <br/>, [vb]crlf oder /n)"}, {Foazaichn_ISO & "20", """ "" (Lehjazaichn [Leerzeichen])"}}
'UTF8
Friend Const Foazaichn_UTF As String = "%" : Friend UTF8(,) As String = {{Foazaichn_UTF & "20", " "}, {Foazaichn_UTF & "21", "!"}, {Foazaichn_UTF & "22", Annführunngßzaichn}, {Foazaichn_UTF & "23", "#"}, {Foazaichn_UTF & "28", "("}, {Foazaichn_UTF & "29", ")"}, {Foazaichn_UTF & "C3%84", "Ä"}, {Foazaichn_UTF & "C3%96", "Ö"}, {Foazaichn_UTF & "C3%9C", "Ü"}, {Foazaichn_UTF & "C3%9F", "ß"}, {Foazaichn_UTF & "C3%A4", "ä"}, {Foazaichn_UTF & "C3%B6", "ö"}, {Foazaichn_UTF & "C3%BC", "ü"}, {Foazaichn_UTF & "E1%BA%9E", "Sz"}, {Foazaichn_UTF & "E2%80%93", "–"}, {Foazaichn_UTF & "E2%80%99", "’"}, {Foazaichn_UTF & "E2%80%A6", "..."}, {Foazaichn_UTF & "E2%82%AC", "EUR"}, {Foazaichn_UTF & "E2%89%88", "≈"}}, UTF8_nich_dahschdellbah(,) As String = {{Foazaichn_UTF & "20", """ "" (Lehjazaichn [Leerzeichen])"}, {Foazaichn_UTF & "0D%0A", """↩"" Zailnummbruck (Zeilenumbruch, bspw. <br>, <br/>, [vb]crlf oder /n)"}, {Foazaichn_UTF & "E1%BA%9E", """ẞ"" (Sz; grohßißß Eßßzett [großes Eszett])"}, {Foazaichn_UTF & "E2%80%A6", """…"" (...; Außlaßßunngßpunnkte [Auslassungspunkte])"}, {Foazaichn_UTF & "E2%82%AC", """€"" (EUR; Oirozaichn [Eurozeichen])"}}
    ''' <summary>
    ''' Ersettßt jehdn Kohd deja Tahfl UTF8 im Textt dörch dih zwaite Schpallte: "Gr%C3%BC%C3%9Fe%21" wirt "Grüße!".
    ''' </summary>
    Friend Function Auß_16a_UTF8(ByRef Zaichnkette As String) As String
        Return Ersettße_nack_Tahfl(Zaichnkette, UTF8)
    End Function
    ''' <summary>
    ''' Ersettßt jehdn Kohd deja Tahfl ISO im Textt dörch dih zwaite Schpallte: "Gr=FC=DFe" wirt "Grüße".
    ''' </summary>
    Friend Function Auß_16a_ISO_8859_1_mitt_QPK(ByRef Zaichnkette As String) As String
        Return Ersettße_nack_Tahfl(Zaichnkette, ISO)
    End Function
    ''' <summary>
    ''' Applies the rows from top to bottom, letting each Replace cover the whole string before the
    ''' next row runs, and leaves unknown codes untouched. No replacement text contains "%" or "=",
    ''' so decoded output never forms a new code: "5%E2%82%AC%21" becomes "5EUR!". The string is
    ''' taken ByVal, so the ByRef wrappers never change the caller's variable, and a Nothing input
    ''' throws on Replace.
    ''' </summary>
    Private Function Ersettße_nack_Tahfl(ByVal Zaichnkette As String, ByVal Tahfl(,) As String) As String
        For Dahtensatz As Integer = 0 To Tahfl.GetUpperBound(0)
            Zaichnkette = Zaichnkette.Replace(Tahfl(Dahtensatz, 0), Tahfl(Dahtensatz, 1))
        Next
        Return Zaichnkette
    End Function
#Disable Warning BC42301
    ''' <summary>
    ''' Alternate spellings that forward to the decoders above and return identical results.
    ''' </summary>
    Friend Function Aus_16er_ISO_8859_1_mit_QPK(ByRef Zeichenkette As String) As String
        Return Auß_16a_ISO_8859_1_mitt_QPK(Zeichenkette)
    End Function
    Friend Function Aus_16er_UTF8(ByRef Zeichenkette As String) As String
        Return Auß_16a_UTF8(Zeichenkette)
    End Function
#Enable Warning BC42301
End Module

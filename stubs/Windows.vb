' Stand-in for two members that behave otherwise under Mono than on Windows, compiled into the
' program (src/Befehlemmfnnga.vbproj) and found there before the imported ones:
' - Process, for Windows' process start: Windows hands a started program its argument line
'   unchanged, while Mono first splits it by shell rules, in which "\" escapes the next character
'   and "'" opens a quote. Start puts a "\" before every "\" and before every "'" outside double
'   quotes, so both arrive as on Windows; double quotes still group and are removed.
' - Beep, for Visual Basic's, an empty method in Mono's library: it rings the terminal bell by
'   writing the bell character to standard error.

Friend Class Process
    Inherits System.Diagnostics.Process

    Public Shadows Function Start() As Boolean
        Dim Zeile As New System.Text.StringBuilder()
        Dim In_Anführungszeichen As Boolean = False
        For Each Zeichen As Char In StartInfo.Arguments
            If Zeichen = """"c Then In_Anführungszeichen = Not In_Anführungszeichen
            If Zeichen = "\"c Or Zeichen = "'"c And Not In_Anführungszeichen Then Zeile.Append("\"c)
            Zeile.Append(Zeichen)
        Next
        StartInfo.Arguments = Zeile.ToString()
        Return MyBase.Start()
    End Function
End Class

Friend Module Winndohß
    Friend Sub Beep()
        Console.Error.Write(ChrW(7))
    End Sub
End Module

Imports System.IO
Imports System.Text

''' <summary>
''' Runs the program as a user does: through stubs/start, in a fresh temporary folder (also TMPDIR),
''' with the input lines on standard input, and reads standard output and error to the end.
''' </summary>
Friend Class Lauf
    ''' <summary>
    ''' Standard output exactly as read, carriage returns included; Ausgabe gives the CR-free form.
    ''' </summary>
    Friend Roh As String
    ''' <summary>
    ''' Standard error with carriage returns already removed.
    ''' </summary>
    Friend Fehler As String
    ''' <summary>
    ''' The working folder of the run: a fresh one unless the caller passed its own, so tests can
    ''' inspect files created there.
    ''' </summary>
    Friend Ordner As String

    ''' <summary>Standard output without CR.</summary>
    Friend ReadOnly Property Ausgabe As String
        Get
            Return Roh.Replace(vbCr, "")
        End Get
    End Property

    ''' <summary>
    ''' Computed once per test process; the program folder and the path to stubs/start are both
    ''' built from it.
    ''' </summary>
    Friend Shared ReadOnly Wurzel As String = FindeWurzel()
    Friend Shared ReadOnly Programmordner As String = Wurzel & "/src/bin/Debug/net48/"
    Friend Const Nutzer As String = "Prüfer"
    Friend Const Rechner As String = "PC-01"

    ''' <summary>
    ''' Climbs from the test binary's folder through its parents until one contains stubs/start.
    ''' </summary>
    Private Shared Function FindeWurzel() As String
        Dim Ordner = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(Ordner.FullName, "stubs", "start"))
            Ordner = Ordner.Parent
        Loop
        Return Ordner.FullName
    End Function

    Friend Shared Function NeuerOrdner() As String
        ' The GUID in "N" format (32 hex digits, no dashes) keeps the folders of parallel tests
        ' apart.
        Dim Neu = Path.Combine(Path.GetTempPath(), "bef-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Neu)
        Return Neu
    End Function

    ''' <summary>
    ''' Types the lines, then ENDE and j unless beenden is False, and returns what came back.
    ''' </summary>
    Friend Shared Function Starte(Zeilen As String(), Optional Argumente As String = "", Optional Ordner As String = Nothing,
                                  Optional Beenden As Boolean = True) As Lauf
        If Ordner Is Nothing Then Ordner = NeuerOrdner()
        ' UTF-8 without BOM on both output streams, so umlauts and ß read back as the program
        ' wrote them.
        Dim Info As New ProcessStartInfo(Path.Combine(Wurzel, "stubs", "start"), Argumente) With {
            .WorkingDirectory = Ordner, .UseShellExecute = False, .RedirectStandardInput = True,
            .RedirectStandardOutput = True, .RedirectStandardError = True,
            .StandardOutputEncoding = New UTF8Encoding(False), .StandardErrorEncoding = New UTF8Encoding(False)}
        ' Points the program's temporary files into the same fresh folder.
        Info.EnvironmentVariables("TMPDIR") = Ordner
        Info.EnvironmentVariables("USERNAME") = Nutzer
        Info.EnvironmentVariables("COMPUTERNAME") = Rechner
        Using Prozess = Process.Start(Info)
            ' Both streams are drained asynchronously before input is written, so a full pipe
            ' cannot stall the child while the test waits.
            Dim Aus = Prozess.StandardOutput.ReadToEndAsync()
            Dim Feh = Prozess.StandardError.ReadToEndAsync()
            ' Each line gets an LF, and nothing precedes ENDE when there are no lines. Example:
            ' {"ZZ"} with Beenden gives "ZZ\nENDE\nj\n".
            Dim Eingabe = String.Join(vbLf, Zeilen) & If(Zeilen.Length > 0, vbLf, "") & If(Beenden, "ENDE" & vbLf & "j" & vbLf, "")
            Dim Bytes = New UTF8Encoding(False).GetBytes(Eingabe)
            ' Writing bytes to the base stream keeps the input UTF-8 without BOM, whatever
            ' encoding the writer has.
            Prozess.StandardInput.BaseStream.Write(Bytes, 0, Bytes.Length)
            ' Closing standard input gives the program end of input, which the Beenden:=False
            ' cases depend on.
            Prozess.StandardInput.Close()
            ' Waits at most 60 seconds. On a hang the process is killed and the exception names
            ' the input that was sent.
            If Not Prozess.WaitForExit(60000) Then
                Prozess.Kill()
                Throw New TimeoutException("Keine Antwort auf: " & Eingabe)
            End If
            ' Both reads are complete once the process has exited, so Result does not block here.
            Return New Lauf With {.Roh = Aus.Result, .Fehler = Feh.Result.Replace(vbCr, ""), .Ordner = Ordner}
        End Using
    End Function

    ''' <summary>
    ''' A fresh folder, no arguments, with ENDE and j appended.
    ''' </summary>
    Friend Shared Function Tippe(ParamArray Zeilen As String()) As Lauf
        Return Starte(Zeilen)
    End Function
End Class

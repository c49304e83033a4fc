' Implements the shell commands for copying, ending the program, moving files and darkening the
' screen. Each handler first checks Hauptbefehl against its own list of accepted spellings, and
' each spelling counts only if the language check next to it (Unntaschdüttßte_Schbrahcke or
' Unterstützte_Sprache) is true. Copying and moving pass the command extension to
' Cmd_Appahbaitunnk as a COPY or MOVE command line. Ending asks for a yes/no answer and sets
' Annwenndunnk.Beenden. Darkening starts ScrnSave.scr with the argument "/play". The extra
' subroutines with other spellings only forward to these handlers.
Partial Public Module Befehl
	''' <summary>
	''' Der Befehl "Appschraibm", der den Befehl "Copy" der Eingabeaufforderung ausführt.
	''' </summary>
	''' <param name="Hauptbefehl">Hauptbefehl (Doitsch):<para>Hier steht der Hauptbefehl für die Subroutine.</para><para>Ännglisch: mainCommand.</para><para>Röhmisch: mainCommand.</para></param>
	''' <param name="Befehlßawaiterrunnk">Befehlßawaiterrunnk:<para>Hier steht die Erweiterung des Hauptbefehls für die Subroutine.</para><para>Ännglisch: CommandExtension.</para><para>Röhmisch: CommandExtension.</para></param>
	Friend Sub Appschraibm(Optional ByRef Hauptbefehl As String = "", Optional ByRef Befehlßawaiterrunnk As String = "")
		' And binds tighter than Or, so each name is paired with its own language check. Short or
		' English names (ÜN, ÜT, KOPIERE, COPY, CP, the DUMP forms) need two checks to be true
		' together. The Then branch is empty on purpose: a matching name falls through to the code
		' below.
		If ((Hauptbefehl = "APPSCHRAIBM") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "ABSCHREIBEN") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "APPSCHRIFFT") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "ABSCHRIFT") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "ÜHBANEHME") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "ÜBERNEHME") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "ÜN") And ((Unntaschdüttßte_Schbrahcke("Doitsch")) And (Unterstützte_Sprache("Deutsch"))) Or (Hauptbefehl = "ÜHBATRAHGE") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "ÜBERTRAGE") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "ÜHBATRAHGUNNK") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "ÜBERTRAGUNG") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "ÜT") And ((Unntaschdüttßte_Schbrahcke("Doitsch")) And (Unterstützte_Sprache("Deutsch"))) Or (Hauptbefehl = "KOHPIHRE") And ((Unntaschdüttßte_Schbrahcke("Doitsch")) And (Unntaschdüttßte_Schbrahcke("Röhmisch"))) Or (Hauptbefehl = "KOPIERE") And ((Unterstützte_Sprache("Deutsch")) And (Unntaschdüttßte_Schbrahcke("Röhmisch"))) Or (Hauptbefehl = "COPY") And ((Unntaschdüttßte_Schbrahcke("Ännglisch")) And (Unntaschdüttßte_Schbrahcke("Röhmisch"))) Or (Hauptbefehl = "CP") And ((Unntaschdüttßte_Schbrahcke("Ännglisch")) And (Unntaschdüttßte_Schbrahcke("Röhmisch"))) Or (Hauptbefehl = "DAMMP_DAHTA") And ((Unntaschdüttßte_Schbrahcke("Doitsch")) And (Unntaschdüttßte_Schbrahcke("Röhmisch"))) Or (Hauptbefehl = "DAMP_DATA") And ((Unterstützte_Sprache("Deutsch")) And (Unntaschdüttßte_Schbrahcke("Röhmisch"))) Or (Hauptbefehl = "DUMP_DATA") And ((Unntaschdüttßte_Schbrahcke("Ännglisch")) And (Unntaschdüttßte_Schbrahcke("Röhmisch"))) Or (Hauptbefehl = "DUMPDATA") And ((Unntaschdüttßte_Schbrahcke("Ännglisch")) And (Unntaschdüttßte_Schbrahcke("Röhmisch"))) Or (Hauptbefehl = "DD") And ((Unntaschdüttßte_Schbrahcke("Ännglisch")) And (Unntaschdüttßte_Schbrahcke("Röhmisch")))) Then
		Else : Nich_unntaschdüttßta_Befehl(Hauptbefehl)
			' Leaving here keeps COPY from running for a name that does not match.
			Return
			'Abbgang der Subroutine.
		End If
		' An empty extension or "/?" shows the help instead of running a bare COPY. The spelled
		' help switches are upper-cased first, so "/hilfe" and "/HILFE" both match. Each of those
		' switches is gated by a language check; "/H" is accepted when any one of the three listed
		' checks is true.
		If (Befehlßawaiterrunnk = "" Or Befehlßawaiterrunnk = "/?" Or Befehlßawaiterrunnk.ToUpper() = "/HILLFE" And Unntaschdüttßte_Schbrahcke("Doitsch") Or Befehlßawaiterrunnk.ToUpper() = "/HILFE" And Unterstützte_Sprache("Deutsch") Or Befehlßawaiterrunnk.ToUpper() = "/HELLP" And (Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) Or Befehlßawaiterrunnk.ToUpper() = "/HELP" And Unntaschdüttßte_Schbrahcke("Ännglisch") Or Befehlßawaiterrunnk.ToUpper() = "/H" And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch") Or Unntaschdüttßte_Schbrahcke("Ännglisch"))) Then
			' This passes the fixed text "COPY /?" at normal process priority, so the help comes
			' from the command prompt's own COPY command.
			Cmd_Appahbaitunnk("COPY /?", True, ProcessPriorityClass.Normal)
			'Cmd_Appahbaitunnk wird aufgerufen, um die Hilfe des Befehls anzuzeigen.
		Else : Cmd_Appahbaitunnk("COPY " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
			'Mit der Befehlserweiterung wird der Befehl "Copy" aufgerufen.
		End If
	End Sub
	''' <summary>
	''' Der Befehl "Beenden", mit dem man Appschrifftn und Annwenndunngen beenden kann.
	''' Was das Beenden bewirkt, ist abhännich von der Appschrifft, aus der der Befehl ausgelööst wurde, also wird der Befehl kontextbezohgn sein.
	''' Diese Subroutine soll ohdr wirrde eine Aufruffmööklichkait der Funktion des Befehls bereit stellen.
	''' </summary>
	''' <param name="Hauptbefehl">Hauptbefehl (Doitsch):<para>Hier steht der Hauptbefehl für die Subroutine.</para><para>Ännglisch: mainCommand.</para><para>Röhmisch: mainCommand.</para></param>
	''' <param name="Befehlßzaile">Befehlszeile:<para>Hier können irgendwelche Argumente für die Subroutine eingegbm werdn.</para><para>Ännglisch: command line.</para><para>Röhmisch: command line.</para></param>
	Friend Sub Beenndn(Optional ByRef Hauptbefehl As String = "", Optional ByRef Befehlßzaile As String = "")
		' "E" needs only one of the two German checks to be true. EXIT, QUIT and Q need both the
		' Ännglisch and the Röhmisch checks. The ß, ẞ, SZ and SS variants let different ways of
		' typing the sharp s reach the same command.
		If ((Hauptbefehl = "ENNDE") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "ENDE") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "E") And ((Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Unterstützte_Sprache("Deutsch"))) Or (Hauptbefehl = "BEENNDN") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "BEENDEN") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "ABBGANNG") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "ABGANG") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "AUẞSCHTIHG") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "AUßSCHTIHG") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "AUSZSCHTIHG") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "AUSSTIEG") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "SCHLIHẞN") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "SCHLIHSZN") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "SCHLIHßN") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "SCHLIEẞEN") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "SCHLIESSEN") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "SCHLIEßEN") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "SCHLUẞẞ") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "SCHLUßß") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "SCHLUSZSZ") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "SCHLUSS") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "SCHLUß") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "EXIT") And (Unntaschdüttßte_Schbrahcke("Ännglisch")) And (Unntaschdüttßte_Schbrahcke("Röhmisch")) Or (Hauptbefehl = "QUIT") And (Unntaschdüttßte_Schbrahcke("Ännglisch")) And (Unntaschdüttßte_Schbrahcke("Röhmisch")) Or (Hauptbefehl = "Q") And ((Unntaschdüttßte_Schbrahcke("Ännglisch")) And (Unntaschdüttßte_Schbrahcke("Röhmisch")))) Then
		Else
			Nich_unntaschdüttßta_Befehl(Hauptbefehl)
			'Der Befehl ist in der Subroutine nicht unterstützt.
			Return
			'Verlasse die Subroutine, da der Befehl nicht unterstützt wird.
		End If
		' The preferred-language check picks the prompt's wording. Both branches ask the same
		' yes/no question.
		If (Befoazukte_Schbrahcke("Doitsch")) Then
			Außgahbe("Soll daßß Fennßta wirklich geschloßßn werdn? Ja (j) ohda nain (n)? ", False)
		Else : Ausgabe("Soll das Fenster wirklich geschlossen werden? Ja (j) oder nein (n)? ", False)
		End If
		' If() replaces a Nothing from Aingabe with an empty string, so the ToUpper calls below
		' never run on Nothing.
		Dim Antwoat As String = If(Aingabe(), "")
		' ToUpper makes "j" and "J" both count. Any other answer, including an empty one or the
		' end of input, is reported as unsupported and leaves Annwenndunnk.Beenden unchanged.
		If (Antwoat.ToUpper() = "J") Then
			' Nothing is closed here; only the flag is set.
			Annwenndunnk.Beenden = True
		ElseIf (Antwoat.ToUpper() = "N") Then
			' Setting False explicitly clears any earlier True, so "n" cancels a pending end. The
			' empty line that follows separates the prompt from later output.
			Annwenndunnk.Beenden = False
			AußgahbeZaile("", True)
		Else : Nich_unntaschdüttßta_Befehl(Antwoat)
		End If
	End Sub
	''' <summary>
	''' Forwards the standard German spelling to Beenndn. Beenndn never reads its second argument.
	''' </summary>
	Friend Sub Beenden(Optional ByRef Hauptbefehl As String = "", Optional ByRef Befehlszeile As String = "")
		Call Beenndn(Hauptbefehl, Befehlszeile)
	End Sub
	''' <summary>
	''' Unlike Appschraibm, this has no help branch. An empty extension still runs "MOVE " with
	''' nothing after it.
	''' </summary>
	Friend Sub Bewehge(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
		' "BW" needs only one German check to be true. MOVE and MV need both the Röhmisch and the
		' Ännglisch checks.
		If ((Hauptbefehl = "BEWEHK") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "BEWEHGE") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "BEWEHGN") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "BEWEHGENN") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "BEWEG") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "BEWEGE") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "BEWEGEN") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "BW") And ((Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Unterstützte_Sprache("Deutsch"))) Or (Hauptbefehl = "SCHIHBM") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "SCHIHBENN") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "SCHIEBEN") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "FASCHIHBM") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "FEASCHIHBENN") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "VERSCHIEBEN") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "MOVE") And ((Unntaschdüttßte_Schbrahcke("Röhmisch")) And (Unntaschdüttßte_Schbrahcke("Ännglisch"))) Or (Hauptbefehl = "MV") And ((Unntaschdüttßte_Schbrahcke("Röhmisch")) And (Unntaschdüttßte_Schbrahcke("Ännglisch")))) Then
		Else : Nich_unntaschdüttßta_Befehl(Hauptbefehl)
			' Leaving here keeps MOVE from running for a name that does not match.
			Return
			'Abbgäng der Subroutine.
		End If
		' The extension is appended after one space without any change, so any quoting of paths
		' has to be in the user's input.
		Cmd_Appahbaitunnk("MOVE " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
		'Mit der Befehlserweiterung wird der Befehl "Move" aufgerufen.
	End Sub
	''' <summary>
	''' Bewehgn, Bewege and Bewegen are alternate entry points. They pass both arguments unchanged
	''' to Bewehge, which does the name check.
	''' </summary>
	Friend Sub Bewehgn(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
		Bewehge(Hauptbefehl, Befehlßawaiterrunnk)
	End Sub
	''' <summary>
	''' Forwards to Bewehge, where the name is checked.
	''' </summary>
	Friend Sub Bewege(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
		Bewehge(Hauptbefehl, Befehlserweiterung)
	End Sub
	''' <summary>
	''' Forwards to Bewehge, where the name is checked.
	''' </summary>
	Friend Sub Bewegen(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
		Bewehge(Hauptbefehl, Befehlserweiterung)
	End Sub
	Friend Sub Billtschirm_fadunnkln(ByRef Hauptbefehl As String)
		' "DB" is accepted with either German check, and SCRNSAVE needs both the Ännglisch and the
		' Röhmisch checks. A name that does not match returns silently. Unlike the other handlers,
		' it does not call Nich_unntaschdüttßta_Befehl.
		If ((Hauptbefehl = "DB") And ((Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Unterstützte_Sprache("Deutsch"))) Or (Hauptbefehl = "DUNNKLA_BILLTSCHIRM") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DUNKLER_BILDSCHIRM") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "DUNNKL") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "DUNKEL") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "APPDUNNKLN") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "ABDUNKELN") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "BILLTSCHIRMFADUNNKLUNNK") And (Unntaschdüttßte_Schbrahcke("Doitsch")) Or (Hauptbefehl = "BILDSCHIRMVERDUNKLUNG") And (Unterstützte_Sprache("Deutsch")) Or (Hauptbefehl = "SCRNSAVE") And ((Unntaschdüttßte_Schbrahcke("Ännglisch")) And (Unntaschdüttßte_Schbrahcke("Röhmisch")))) Then
		Else : Return
			'Abbgäng der Subroutine.
		End If
		' The value read for "WinDir" becomes the start of the program path. For example,
		' "C:\Windows" gives "C:\Windows\System32\" as the folder.
		Dim WinDir As String = Ummgehbunngßwert_appfrahgn("UMMGEHBUNNGßWERT", "WinDir", False)
		' The argument list holds exactly one entry, "/play", which is handed to the screen saver.
		Dim Ühbagahbeweate As String() = {"/play"}
		' The folder and file name are passed separately. The folder already ends in a backslash,
		' so it is the caller that joins them into one path.
		Schdahte_Annwenndunnk_mitt_Befehlßawaiterrunnk(WinDir & "\System32\", "ScrnSave.scr", Ühbagahbeweate)
	End Sub
	''' <summary>
	''' Forwards the standard German spelling to Billtschirm_fadunnkln, where the name is checked.
	''' </summary>
	Friend Sub Bildschirm_verdunkeln(ByRef Hauptbefehl As String)
		Call Billtschirm_fadunnkln(Hauptbefehl)
	End Sub
End Module

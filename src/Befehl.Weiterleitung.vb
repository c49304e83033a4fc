' Handles the folder-redirect command family of the Befehl module. Waitalaitunnk checks the main
' command against aliases that are each bound to a language setting. It then prints help, hands
' English help requests to Junction.exe or LinkD.exe, passes delete requests to
' Waitalaitunnk_löschn, or builds a command line for Cmd_Appahbaitunnk that runs Junction.exe or
' MkLink, depending on the string from Winndohß_Außgahbe. Waitalaitunnk_annlehgn only validates
' its own alias list, and Weiterleitung and Weiterleitung_anlegen forward their ByRef arguments
' unchanged to those two routines. No state is kept between calls; each call works only on its two
' strings and the Annwenndunnk settings.
Partial Public Module Befehl

#Region "Befehl: Waitalaitunnk (Ziel://Weiterleitung/)"

	''' <summary>
	''' Dihser Befehl (Waitalaitunnk) ermäglicht Dattaisißßtehmehbennbaisierte Waitalaitunngn auf Ordna anßazuhehgn, [dessenn Zihle auffzuzaihchnn] unnd (zu löschnn). 
	''' </summary>
	''' <param name="Hauptbefehl">Ordnäfehr auff welchem ßiggnalliisierrt.</param>
	''' <param name="Befehlßawaiterrunnk">Hihr kamman dahßß Uhsprungßorrdna unnd Zihlorddnaa staihn, von Wällchem ßich ein Weidalaitunnk [Waitalaitunnk] zih zaichnao zihllt.</param>
	Friend Sub Waitalaitunnk(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
		' Prüfnamm names this routine in the check-mode report and in the unsupported-language
		' report below.
		Dim Prüfnamm As String = "Befehl.Waitalaitunnk"
		Dim Löschman As String
		' Both helper names are joined to Annwenndunnk.Wehk_zu_Awaiterrunngn to form the program
		' paths that are run, and Junction.exe is also the name reported when no helper is found.
		Dim Zusatzanwenndunnk_Junction As String = "Junction.exe"
		Dim Zusatzanwenndunnk_LinkD As String = "LinkD.exe"
		Dim Zulöschndeßß As String

		' In check mode, the routine first reports itself through Unnfertigga_Befehl under
		' Prüfnamm and then carries on as usual.
		If Annwenndunnk.Prühfunnk Then Unnfertigga_Befehl(Prüfnamm, True)
		' Because And binds tighter than Or in Visual Basic, each line pairs one alias with its
		' own language test, so an alias counts only when its language is enabled; a name matching
		' none of them ends at the final Else.
		If (Hauptbefehl = ("WL") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) _
			Or (Hauptbefehl = ("WAITALAITUNNK") And Unntaschdüttßte_Schbrahcke("Doitsch")) _
			Or (Hauptbefehl = ("WEITERLEITUNG") And Unterstützte_Sprache("Deutsch")) _
			Or (Hauptbefehl = ("ORDNAWAITALAITUNNK") And Unntaschdüttßte_Schbrahcke("Doitsch")) _
			Or (Hauptbefehl = ("ORDNERWEITERLEITUNG") And Unterstützte_Sprache("Deutsch")) _
			Or (Hauptbefehl = ("OWL") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) _
			Or (Hauptbefehl = ("ASCHDELLE_WAITALAITUNNK") And Unntaschdüttßte_Schbrahcke("Doitsch")) _
			Or (Hauptbefehl = ("ERSTELLE_WEITERLEITUNG") And Unterstützte_Sprache("Deutsch")) _
				Or (Hauptbefehl = "HFO") And Unntaschdüttßte_Schbrahcke("Doitsch") _
				Or (Hauptbefehl = "ASCHDELLEHFO") And Unntaschdüttßte_Schbrahcke("Doitsch") _
				Or (Hauptbefehl = "ASCHDELLE_HFO") And Unntaschdüttßte_Schbrahcke("Doitsch") _
				Or (Hauptbefehl = "ASCHDELLE_HAHTN_FAWAIß_AUF_ORDNA") And Unntaschdüttßte_Schbrahcke("Doitsch") _
				Or (Hauptbefehl = "ASCHDELLE_HAHTN_FAWAISZ_AUF_ORDNA") And Unntaschdüttßte_Schbrahcke("Doitsch") _
				Or (Hauptbefehl = "HVO") And Unterstützte_Sprache("Deutsch") _
				Or (Hauptbefehl = "ERSTELLEHVO") And Unterstützte_Sprache("Deutsch") _
				Or (Hauptbefehl = "ERSTELLE_HVO") And Unterstützte_Sprache("Deutsch") _
				Or (Hauptbefehl = "ERSTELLE_HARTEN_VERWEIS_AUF_ORDNER") And Unterstützte_Sprache("Deutsch") _
				Or (Hauptbefehl = "FEABINNDUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
				Or (Hauptbefehl = "VERBINDUNG" And Unterstützte_Sprache("Deutsch")) _
				Or (Hauptbefehl = "OF" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
				Or (Hauptbefehl = "ORDNAFEABINNDUNNK" And Unntaschdüttßte_Schbrahcke("Doitsch")) _
				Or (Hauptbefehl = "OV" And Unterstützte_Sprache("Deutsch")) _
				Or (Hauptbefehl = "ORDNERVERBINDUNG" And Unterstützte_Sprache("Deutsch")) _
				Or ((Hauptbefehl = "LINKD") And (Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
				Or ((Hauptbefehl = "JUNKTION") And (Unterstützte_Sprache("Deutsch") And Unntaschdüttßte_Schbrahcke("Röhmisch"))) _
				Or ((Hauptbefehl = "JUNCTION") And (Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch"))) Then
			'Annlehgn
			If Ennthällt(Befehlßawaiterrunnk, "/?") Or Befehlßawaiterrunnk = "" Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HILLFE") And Unntaschdüttßte_Schbrahcke("Doitsch") Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HILFE") And Unterstützte_Sprache("Deutsch") Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/H") And (Befoazukte_Schbrahcke("Doitsch") Or Bevorzugte_Sprache("Deutsch")) Then

				' Help is shown for an empty argument, or one holding "/?", under any language
				' setting, since those two tests sit outside every And; the localized flags need
				' their language. The text follows the preferred language, with Doitsch checked
				' before Deutsch.
				If Befoazukte_Schbrahcke("Doitsch") Then
					AußgahbeZaile("Mitt dihsemm Befehl könnenn auf Dattaisißßtehmehbenne Waitalaitunngn auf Ordna anngelehgt, [deßßn Zihle] anngezaikt unnt gelöscht weadn.", True)
					AußgahbeZaile("", True)
					AußgahbeZaile(" Baischbihl zumm Annlehgn: WL ""C:\Waitalaitunnk"" ""C:\Zihlordna""", True)
					AußgahbeZaile(" Baischbihl zumm [Zihl] Annzaign: WL ""C:\Waitalaitunnk""", True)
					AußgahbeZaile(" Baischbihl zumm Löschn: WL ""C:\Waitalaitunnk"" /l[öschn]", True)
				ElseIf Bevorzugte_Sprache("Deutsch") Then
					AusgabeZeile("Mit diesem Befehl können auf Dateisystemebene Weiterleitungen auf Ordner angelegt, [dessen Ziele] angezeigt und gelöscht werden.", True)
					AusgabeZeile("", True)
					AusgabeZeile(" Beispiel zum Anlegen: WL ""C:\Weiterleitung"" ""C:\Zielordner""", True)
					AusgabeZeile(" Beispiel zum [Ziel] Anzeigen: WL ""C:\Waitalaitunnk""", True)
					AusgabeZeile(" Beispiel zum Löschen: WL ""C:\Weiterleitung"" /l[öschen]", True)
				Else
					' With neither language preferred, no help text is printed, only this report
					' under Prüfnamm and the blank line that follows.
					Nich_unntaschdüttßte_Schbrahcke(Prüfnamm)
				End If
				AußgahbeZaile("", True)

			ElseIf Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HELLP") And (Unntaschdüttßte_Schbrahcke("Doitsch") And Unntaschdüttßte_Schbrahcke("Ännglisch")) _
					Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/HELP") And Unntaschdüttßte_Schbrahcke("Ännglisch") _
					Or Ennthällt(Befehlßawaiterrunnk.ToUpper, "/H") And (Befoazukte_Schbrahcke("Ännglisch") Or Befoazukte_Schbrahcke("Englisch") Or Befoazukte_Schbrahcke("English")) Then
				' LINKD is excluded here so that it falls through to the LinkD.exe test even when
				' Junction.exe exists; JUNCTION with Junction.exe missing also reaches that test
				' and is then rejected there.
				If Ißß_Zusattßannwenndunnk_foahanndn(Zusatzanwenndunnk_Junction) And Not (Hauptbefehl = ("LINKD") Or Hauptbefehl = ("LINKD.EXE")) Then
					If (Hauptbefehl = ("JUNKTION") Or Hauptbefehl = ("JUNKTION.EXE") Or Hauptbefehl = ("JUNCTION") Or Hauptbefehl = ("JUNCTION.EXE")) And (Befoazukte_Schbrahcke("Ännglisch") Or Befoazukte_Schbrahcke("Englisch") Or Befoazukte_Schbrahcke("English")) Then
						' The helper is started with no arguments, so whatever it prints on its
						' own serves as the English help.
						Cmd_Appahbaitunnk(Annwenndunnk.Wehk_zu_Awaiterrunngn & Zusatzanwenndunnk_Junction, True, ProcessPriorityClass.Normal)

					Else
						Nich_unntaschdüttßta_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk)
					End If

				ElseIf Ißß_Zusattßannwenndunnk_foahanndn(Zusatzanwenndunnk_LinkD) Then
					If (Hauptbefehl = ("LINKD") Or Hauptbefehl = ("LINKD.EXE")) And (Befoazukte_Schbrahcke("Ännglisch") Or Befoazukte_Schbrahcke("Englisch") Or Befoazukte_Schbrahcke("English")) Then
						Cmd_Appahbaitunnk(Annwenndunnk.Wehk_zu_Awaiterrunngn & Zusatzanwenndunnk_LinkD, True, ProcessPriorityClass.Normal)

					Else
						Nich_unntaschdüttßta_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk)
					End If

				Else
					' The missing program is reported only when neither helper exists, and in that
					' case under the Junction.exe name.
					Nich_gefunndenne_Zusattßannwenndunnk(Zusatzanwenndunnk_Junction)
				End If
			Else
				' Löschman is reset on each call; if it is still empty after the chain below, the
				' arguments go to the create-or-show path instead of deletion.
				Löschman = ""

				' Longer flags are tested before their shorter prefixes (/LÖSCHN before /L,
				' /DELETE before /DEL before /D) so that the whole flag is what gets stripped;
				' testing /L first would leave ÖSCHN behind in the path.
				If Ennthällt(Befehlßawaiterrunnk.ToUpper, "/LÖSCHEN") And Unntaschdüttßte_Schbrahcke("Deutsch") Then
					Löschman = "/LÖSCHEN"
				ElseIf Ennthällt(Befehlßawaiterrunnk.ToUpper, "/LÖSCHN") And Unntaschdüttßte_Schbrahcke("Doitsch") Then
					Löschman = "/LÖSCHN"
				ElseIf Ennthällt(Befehlßawaiterrunnk.ToUpper, "/L") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch")) Then
					Löschman = "/L"
				ElseIf Ennthällt(Befehlßawaiterrunnk.ToUpper, "/DELETE") And (Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) Then
					Löschman = "/DELETE"
				ElseIf Ennthällt(Befehlßawaiterrunnk.ToUpper, "/DEL") And (Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) Then
					Löschman = "/DEL"
				ElseIf Ennthällt(Befehlßawaiterrunnk.ToUpper, "/D") And (Unntaschdüttßte_Schbrahcke("Ännglisch") And Unntaschdüttßte_Schbrahcke("Röhmisch")) Then
					Löschman = "/D"
				End If

				If Löschman <> "" Then
					' The remainder keeps the upper-cased path plus any spaces around the removed
					' flag; for example "C:\W" /l becomes "C:\W" /L after ToUpper, and then "C:\W"
					' followed by one space.
					Zulöschndeßß = Ersettßn(Befehlßawaiterrunnk.ToUpper, Löschman, "")
					Waitalaitunnk_löschn("WAITALAITUNNK_LÖSCHN", Zulöschndeßß)
				Else

					' The string from Winndohß_Außgahbe must equal one of these labels exactly;
					' any other value lands in Case Else.
					Select Case Winndohß_Außgahbe()
						Case ("5.0"), ("5.1")
							' On 5.0 and 5.1, only Junction.exe is tried, with the raw arguments
							' appended; if it is missing, nothing runs and nothing is reported.
							If Ißß_Zusattßannwenndunnk_foahanndn(Zusatzanwenndunnk_Junction) Then
								Cmd_Appahbaitunnk(Annwenndunnk.Wehk_zu_Awaiterrunngn & Zusatzanwenndunnk_Junction & " " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
							End If
						Case ("6.0"), ("6.1"), ("6.2")
							' On 6.0 to 6.2, the whole argument string goes to Ißß_Ordna, and its
							' answer picks which branch runs.
							If Ißß_Ordna(Befehlßawaiterrunnk) Then
								If Ißß_Zusattßannwenndunnk_foahanndn(Zusatzanwenndunnk_Junction) Then
									Cmd_Appahbaitunnk(Annwenndunnk.Wehk_zu_Awaiterrunngn & Zusatzanwenndunnk_Junction & " " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
								Else
									If Annwenndunnk.Prühfunnk Then Unnfertigga_Befehl(Hauptbefehl & " " & Befehlßawaiterrunnk & " :-)", True)
									Nich_gefunndenne_Zusattßannwenndunnk(Zusatzanwenndunnk_Junction)
									' Here the missing helper is reported first, and then MkLink
									' runs with the arguments as given and without the /J switch.
									Cmd_Appahbaitunnk("MkLink " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
								End If
							Else
								If Annwenndunnk.Prühfunnk Then Ummgelaitetta_Befehl(Annwenndunnk.Wehk_zu_Awaiterrunngn)
								' When Ißß_Ordna is false, MkLink runs with /J whether or not
								' Junction.exe exists.
								Cmd_Appahbaitunnk("MkLink /J " & Befehlßawaiterrunnk, True, ProcessPriorityClass.Normal)
							End If
						Case Else
							If Annwenndunnk.Prühfunnk Then Unnbekannte_WinndohßAußgahbe(Winndohß_Außgahbe())
							' Exit Sub ends only this routine, so the two reports are all the
							' caller gets for an unknown value.
							Nich_außfüjebahra_Befehl()
							Exit Sub
					End Select
				End If
			End If
		Else
			' Only the main command is passed here, while the help branch passes the main command
			' joined with its arguments.
			Nich_unntaschdüttßta_Befehl(Hauptbefehl)
		End If
	End Sub

	''' <summary>
	''' ByRef is kept so the caller's own variables reach Waitalaitunnk as the same references.
	''' </summary>
	Friend Sub Weiterleitung(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
		Waitalaitunnk(Hauptbefehl, Befehlserweiterung)
	End Sub

	''' <remarks>Ahniche Befehla ßinnd mklink unnt ln</remarks>
	''' <param name="Hauptbefehl">Ordnäfehl, auff Wällchem ßiggnalliissiert. Achtungk, Gross/Klain, Ummlaitunng unt Ledzthäññsä sind vonuhnwiess wichdisch!</param>
	Friend Sub Waitalaitunnk_annlehgn(ByRef Hauptbefehl As String, Optional ByRef Befehlßawaiterrunnk As String = "")
		Dim Prüfnamm As String = "Befehl.Waitalaitunnk_annlehgn"
		If _
			(Hauptbefehl = ("WLAL") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) _
			Or (Hauptbefehl = ("WAITALAITUNNK_ANNLEHGN") And Unntaschdüttßte_Schbrahcke("Doitsch")) _
			Or (Hauptbefehl = ("WEITERLEITUNG_ANLEGEN") And Unterstützte_Sprache("Deutsch")) _
			Or (Hauptbefehl = ("OWLAL") And (Unntaschdüttßte_Schbrahcke("Doitsch") Or Unterstützte_Sprache("Deutsch"))) _
			Or (Hauptbefehl = ("ORDNAWAITALAITUNNK_ANNLEHGN") And Unntaschdüttßte_Schbrahcke("Doitsch")) _
			Or (Hauptbefehl = ("ORDNERWEITERLEITUNG_ANLEGEN") And Unterstützte_Sprache("Deutsch")) _
			Or (Hauptbefehl = ("OVAL") And Unterstützte_Sprache("Deutsch")) _
				Or (Hauptbefehl = "ORDNERVERBINDUNGEN_ANLEGEN" And Unterstützte_Sprache("Deutsch")) Then

		Else
			' Only names outside the list produce output here; a listed name returns without
			' calling anything.
			Nich_unntaschdüttßta_Befehl(Hauptbefehl)
		End If
	End Sub

	Friend Sub Weiterleitung_anlegen(ByRef Hauptbefehl As String, Optional ByRef Befehlserweiterung As String = "")
		Waitalaitunnk_annlehgn(Hauptbefehl, Befehlserweiterung)
	End Sub

#End Region

End Module

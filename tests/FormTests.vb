''' <summary>
''' The form's own jobs, with no server: its start state, race, class and patron choices, the
''' stat points and the checks Create Character makes before it connects.
''' </summary>
Public Class FormTests

	<Fact>
	Public Sub opensInItsStartState()
		onForm(Sub(form)
				   Assert.True(form.optHuman.Checked AndAlso form.optWarrior.Checked AndAlso form.optPatron1.Checked AndAlso form.optMale.Checked)
				   Assert.Equal({16D, 17D, 16D, 16D, 16D, 17D}, stats(form))
				   Assert.Equal("3", form.lblPointsRemaining.Text)
				   Assert.Equal({"14/18", "15/18", "14/17", "14/17", "14/18", "15/18"}, limits(form))
				   Assert.Equal({"21", "23", "22", "21", "20", "23"}, transMax(form))
			   End Sub)
	End Sub

	<Fact>
	Public Sub choosingARaceResetsStatsLimitsAndPoints()
		onForm(Sub(form)
				   arrows(form.txtStrength, 2)
				   form.optElf.PerformClick()
				   Assert.True(form.optElf.Checked)
				   Assert.Equal({14D, 18D, 17D, 18D, 13D, 18D}, stats(form))
				   Assert.Equal({"12/16", "16/19", "15/18", "16/19", "11/15", "16/19"}, limits(form))
				   Assert.Equal({"19", "24", "22", "24", "17", "24"}, transMax(form))
				   Assert.Equal("3", form.lblPointsRemaining.Text)
			   End Sub)
	End Sub

	<Fact>
	Public Sub choosingAClassChangesTheLimits()
		onForm(Sub(form)
				   form.optMage.PerformClick()
				   Assert.Equal({"14/17", "15/19", "14/18", "14/17", "14/17", "15/18"}, limits(form))
				   Assert.Equal({16D, 17D, 16D, 16D, 16D, 17D}, stats(form))
			   End Sub)
	End Sub

	<Fact>
	Public Sub choosingAPatronSetsWhichClassesAndRacesMayBeChosen()
		onForm(Sub(form)
				   Dim alignmentBound As Control() = {form.optPaladin, form.optOrderCleric, form.optAntiPaladin, form.optChaosCleric, form.optOgier, form.optShade}
				   Dim enabled As Func(Of Boolean()) = Function() alignmentBound.Select(Function(c) c.Enabled).ToArray()
				   Assert.Equal({True, True, False, False, True, False}, enabled())

				   ' Each choice disables what its alignment forbids; a checked class or race that is
				   ' disabled falls back to Warrior or Human, and the patron chosen stays chosen.
				   Dim choose As Action(Of RadioButton, RadioButton, RadioButton) =
					   Sub(characterClass, race, patron)
						   characterClass.PerformClick()
						   race.PerformClick()
						   patron.PerformClick()
						   Assert.True(patron.Checked AndAlso form.optWarrior.Checked AndAlso form.optHuman.Checked)
					   End Sub
				   choose(form.optPaladin, form.optOgier, form.optPatron4)
				   Assert.Equal({False, False, True, True, False, True}, enabled())
				   choose(form.optAntiPaladin, form.optShade, form.optPatron3)
				   Assert.Equal({True, True, False, False, True, False}, enabled())
				   choose(form.optOrderCleric, form.optOgier, form.optPatron9)
				   Assert.Equal({False, False, False, False, False, False}, enabled())
			   End Sub)
	End Sub

	<Fact>
	Public Sub statArrowsMovePointsWithinThePoolAndTheLimits()
		onForm(Sub(form)
				   ' Three raises of strength: the third stops at its maximum of 18.
				   arrows(form.txtStrength, 3)
				   Assert.Equal(18D, form.txtStrength.Value)
				   Assert.Equal("1", form.lblPointsRemaining.Text)
				   ' The pool runs out: the second raise of constitution is taken back.
				   arrows(form.txtConstitution, 2)
				   Assert.Equal(17D, form.txtConstitution.Value)
				   Assert.Equal("0", form.lblPointsRemaining.Text)
				   ' Lowering every stat to its minimum fills the pool to 15, no further.
				   For Each stat As NumericUpDown In {form.txtStrength, form.txtIntelligence, form.txtWisdom, form.txtDexterity, form.txtConstitution, form.txtCharisma}
					   arrows(stat, -5)
					   Assert.Equal(stat.Minimum, stat.Value)
				   Next
				   Assert.Equal("15", form.lblPointsRemaining.Text)
				   ' A value set by code, not by the arrows of the focused stat, moves no point.
				   form.txtStrength.Focus()
				   form.txtIntelligence.Value += 1
				   Assert.Equal("15", form.lblPointsRemaining.Text)
			   End Sub)
	End Sub

	<Fact>
	Public Sub createCharacterRefusesABadEntryWithoutConnecting()
		Dim listener As New TcpListener(IPAddress.Loopback, CInt(ConfigurationManager.AppSettings("port")))
		listener.Start()
		Try
			Dim passwordRule As String = "Invalid Password: Password must be at least 6 characters long and contain at least one non-alphabetic character."
			Dim cases As String()() = {
				New String() {"", "secret1", "secret1", "Invalid Character Name: You must enter a name for your character."},
				New String() {"Bob1", "secret1", "secret1", "Invalid Character Name: Non-alphabetical characters are not allowed in your name."},
				New String() {"Bob", "secret1", "secret2", "Invalid Password: Passwords do not match!"},
				New String() {"Bob", "abc1", "abc1", passwordRule},
				New String() {"Bob", "secrets", "secrets", passwordRule}}
			For Each entry As String() In cases
				onForm(Sub(form)
						   Using messages As New MessageBoxes
							   enter(form, entry(0), entry(1), entry(2))
							   form.cmdCreateCharacter.PerformClick()
							   Dim until As Date = Date.Now.AddSeconds(0.5)
							   waitFor(Function() Date.Now > until)
							   Assert.Equal({entry(3)}, messages.shown)
						   End Using
						   Assert.True(form.cmdCreateCharacter.Visible)
					   End Sub)
				Assert.False(listener.Pending())
			Next
		Finally
			listener.Stop()
		End Try
	End Sub

End Class

''' <summary>
''' Collects a character's race, class, patron, sex, name, password and stat adjustments on a form,
''' then creates that character by answering a server's text prompts over telnet. The radio-button
''' handlers feed raceChange, classChange and the three patron selectors, which share characterRace,
''' characterClass and characterAlignment. The patron choice enables or disables the alignment-bound
''' classes and races, falling back to Warrior or Human when the selected one is disabled. Each race
''' or class change runs updateMaxStatsDisplay, which reloads base stats, spinner ranges and a
''' three-point pool that the stat handlers then trade against per-stat modifiers. The create button
''' validates the input, hides itself and connects; telnet_DataArrival then answers each prompt from
''' this state and sends the modifiers when the ability screen appears.
''' </summary>
Public Class frmCharacterGenerator
	Implements IMessageFilter

	''' <summary>
	''' The current choices are held as the exact strings that the Select Case blocks compare
	''' against. They start as Human, Warrior and Good, and the stat fields below start at the Human
	''' base values to match.
	''' </summary>
	Protected characterRace As String = "Human"
	Protected characterClass As String = "Warrior"
	''' <summary>
	''' This holds "Good", "Evil" or "Renegade". Only the patron selectors assign it, and
	''' enableClass, enableRace and raceChange read it to decide which options may be turned on.
	''' </summary>
	Protected characterAlignment As String = "Good"
	Protected rolling As Boolean = False
	Protected rolls As Integer = 0
	''' <summary>
	''' This is the pool of unspent points. updateMaxStatsDisplay resets it to 3, raising a stat
	''' takes one point from it, and lowering a stat returns one.
	''' </summary>
	Protected pointsLeft As Integer = 3
	''' <summary>
	''' This caps refunds from lowered stats. Each spinner's minimum is base minus 2, so the six
	''' stats can return at most 12 points, and the pool peaks at 3 + 12 = 15, which equals this
	''' cap.
	''' </summary>
	Protected maxPoints As Integer = 15
	''' <summary>
	''' These hold the current stat values including adjustments, not the race bases.
	''' updateMaxStatsDisplay overwrites them with the race base each time it runs.
	''' </summary>
	Protected strength As Integer = 16
	Protected intelligence As Integer = 17
	Protected wisdom As Integer = 16
	Protected dexterity As Integer = 16
	Protected constitution As Integer = 16
	Protected charisma As Integer = 17
	''' <summary>
	''' These hold each stat's net change from its base, and each is sent to the server as, for
	''' example, "str 2". Every raise or lower moves one of them and pointsLeft in opposite
	''' directions, so their sum plus pointsLeft stays 3, and each stat equals its base plus its
	''' modifier.
	''' </summary>
	Protected strMod As Integer = 0
	Protected intMod As Integer = 0
	Protected wisMod As Integer = 0
	Protected dexMod As Integer = 0
	Protected conMod As Integer = 0
	Protected chaMod As Integer = 0

	''' <summary>
	''' Because the field is declared WithEvents, the Handles clauses for dataReceived, connectEvent
	''' and errorOccurred below bind to whichever instance is assigned here.
	''' </summary>
	Friend WithEvents telnet As Global.Telnet.Telnet

	Public Sub New()
		InitializeComponent()
		' The handlers attach once this instance is assigned.
		telnet = New Global.Telnet.Telnet
		' The filter sees messages for every window on this application's thread, not only this
		' form, but it acts only on controls whose parent is a NumericUpDown.
		Application.AddMessageFilter(Me)
	End Sub

	''' <summary>
	''' The stat handlers count a change only while the stat is focused. Under Windows a press on
	''' a NumericUpDown's arrows focuses it first; Mono's does not, so a left-button press on a
	''' stat's parts focuses the stat before its value changes.
	''' </summary>
	Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
		Const WM_LBUTTONDOWN As Integer = &H201
		If m.Msg = WM_LBUTTONDOWN Then
			' FromHandle gives Nothing when the handle belongs to no managed control, which is why
			' the next line checks for Nothing.
			Dim pressed As Control = Control.FromHandle(m.HWnd)
			' A NumericUpDown's arrows and edit box are its child controls, so a press on either
			' is matched through Parent, and focus moves to the stat itself.
			If pressed IsNot Nothing AndAlso TypeOf pressed.Parent Is NumericUpDown Then pressed.Parent.Focus()
		End If
		' Returning False lets the press continue to the control, so the arrow still steps the
		' value after focus has moved.
		Return False
	End Function

#Region "Button and menu Handlers/Listeners"

	''' <summary>
	''' A radio button's CheckedChanged fires both when it becomes checked and when it is cleared.
	''' These handlers therefore run for the race being left as well as for the race chosen.
	''' </summary>
	Private Sub optHuman_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optHuman.CheckedChanged
		raceChange("Human")
	End Sub
	Private Sub optElf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optElf.CheckedChanged
		raceChange("Elf")
	End Sub
	Private Sub optDwarf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDwarf.CheckedChanged
		raceChange("Dwarf")
	End Sub
	Private Sub optAracoix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAracoix.CheckedChanged
		raceChange("Aracoix")
	End Sub
	Private Sub optOgier_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOgier.CheckedChanged
		raceChange("Ogier")
	End Sub
	Private Sub optMinotaur_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMinotaur.CheckedChanged
		raceChange("Minotaur")
	End Sub
	Private Sub optHalfGiant_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optHalfGiant.CheckedChanged
		raceChange("Half Giant")
	End Sub
	Private Sub optShade_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optShade.CheckedChanged
		raceChange("Shade")
	End Sub
	''' <summary>
	''' As with the race buttons, these handlers run for both the cleared and the newly checked
	''' class. The Warrior fallback in disableClass also arrives here through optWarrior.
	''' </summary>
	Private Sub optAntiPaladin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAntiPaladin.CheckedChanged
		classChange("Anti-Paladin")
	End Sub
	Private Sub optArtificer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optArtificer.CheckedChanged
		classChange("Artificer")
	End Sub
	Private Sub optBarbarian_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBarbarian.CheckedChanged
		classChange("Barbarian")
	End Sub
	Private Sub optBard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBard.CheckedChanged
		classChange("Bard")
	End Sub
	Private Sub optChaosCleric_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optChaosCleric.CheckedChanged
		classChange("Chaos Cleric")
	End Sub
	Private Sub optDruid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDruid.CheckedChanged
		classChange("Druid")
	End Sub
	Private Sub optMage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMage.CheckedChanged
		classChange("Mage")
	End Sub
	Private Sub optMonkAutumn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMonkAutumn.CheckedChanged
		classChange("Autumn Monk")
	End Sub
	Private Sub optMonkSpring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMonkSpring.CheckedChanged
		classChange("Spring Monk")
	End Sub
	Private Sub optMonkSummer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMonkSummer.CheckedChanged
		classChange("Summer Monk")
	End Sub
	Private Sub optMonkWinter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMonkWinter.CheckedChanged
		classChange("Winter Monk")
	End Sub
	Private Sub optOrderCleric_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOrderCleric.CheckedChanged
		classChange("Order Cleric")
	End Sub
	Private Sub optPaladin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPaladin.CheckedChanged
		classChange("Paladin")
	End Sub
	Private Sub optRanger_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRanger.CheckedChanged
		classChange("Ranger")
	End Sub
	Private Sub optThief_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optThief.CheckedChanged
		classChange("Thief")
	End Sub
	Private Sub optWarrior_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optWarrior.CheckedChanged
		classChange("Warrior")
	End Sub

	''' <summary>
	''' This turns the class options back on as far as the current alignment allows, may switch the
	''' patron, records the race and reloads the stat limits. Because the handler also fires for the
	''' button being cleared, characterRace ends holding whichever call ran last.
	''' </summary>
	Protected Sub raceChange(ByVal newRace As String)
		' Enable all classes that we have rights to
		enableClass("Anti-Paladin")
		' The classes without an alignment check are enabled unconditionally. The four
		' alignment-bound classes stay as the last patron selection left them unless the alignment
		' matches.
		enableClass("Artificer")
		enableClass("Barbarian")
		enableClass("Bard")
		enableClass("Chaos Cleric")
		enableClass("Druid")
		enableClass("Mage")
		enableClass("Autumn Monk")
		enableClass("Spring Monk")
		enableClass("Summer Monk")
		enableClass("Winter Monk")
		enableClass("Order Cleric")
		enableClass("Paladin")
		enableClass("Ranger")
		enableClass("Thief")
		enableClass("Warrior")

		' Switch the patron where the race being chosen requires another alignment; the race
		' being left falls back to Human when its alignment is given up, and switches nothing.
		Select Case newRace
			' Races without an alignment limit have empty cases and go straight on to record the
			' race.
			Case "Human"
			Case "Elf"
			Case "Dwarf"
			Case "Ogier"
				' Checking optPatron1 fires its CheckedChanged, which runs selectGoodPatron. That
				' call sets the alignment to Good before characterRace is updated below.
				If characterAlignment = "Evil" AndAlso optOgier.Checked Then
					optPatron1.Checked = True
				End If
			Case "Minotaur"
			Case "Half Giant"
			Case "Shade"
				' Checking optPatron2 runs selectEvilPatron. That disables Paladin and Order
				' Cleric, so a selected one falls back to Warrior and resets the stats.
				If characterAlignment = "Good" AndAlso optShade.Checked Then
					optPatron2.Checked = True
				End If
			Case "Aracoix"
		End Select

		' This must be set before updateMaxStatsDisplay, which picks the base stats by
		' characterRace.
		characterRace = newRace
		' Changing race discards any points already spent, because the pool and the modifiers are
		' reset.
		updateMaxStatsDisplay()
	End Sub

	Protected Sub classChange(ByVal newClass As String)
		Select Case newClass
			Case "Anti-Paladin"
			Case "Artificer"
			Case "Barbarian"
			Case "Bard"
			Case "Chaos Cleric"
			Case "Druid"
			Case "Mage"
			Case "Autumn Monk"
			Case "Spring Monk"
			Case "Summer Monk"
			Case "Winter Monk"
			Case "Order Cleric"
			Case "Paladin"
			Case "Ranger"
			Case "Thief"
			Case "Warrior"
		End Select

		' Any class change discards spent points through updateMaxStatsDisplay. That includes the
		' Warrior fallback that disableClass triggers.
		characterClass = newClass
		updateMaxStatsDisplay()
	End Sub

	''' <summary>
	''' This only enables options and never disables them. Anti-Paladin and Chaos Cleric need Evil,
	''' and Order Cleric and Paladin need Good, so under Renegade none of these four is turned on. A
	''' name matching no case does nothing.
	''' </summary>
	Protected Sub enableClass(ByVal classToEnable As String)
		Select Case classToEnable
			Case "Anti-Paladin"
				If characterAlignment = "Evil" Then
					optAntiPaladin.Enabled = True
				End If
			Case "Artificer"
				optArtificer.Enabled = True
			Case "Barbarian"
				optBarbarian.Enabled = True
			Case "Bard"
				optBard.Enabled = True
			Case "Chaos Cleric"
				If characterAlignment = "Evil" Then
					optChaosCleric.Enabled = True
				End If
			Case "Druid"
				optDruid.Enabled = True
			Case "Mage"
				optMage.Enabled = True
			Case "Autumn Monk"
				optMonkAutumn.Enabled = True
			Case "Spring Monk"
				optMonkSpring.Enabled = True
			Case "Summer Monk"
				optMonkSummer.Enabled = True
			Case "Winter Monk"
				optMonkWinter.Enabled = True
			Case "Order Cleric"
				If characterAlignment = "Good" Then
					optOrderCleric.Enabled = True
				End If
			Case "Paladin"
				If characterAlignment = "Good" Then
					optPaladin.Enabled = True
				End If
			Case "Ranger"
				optRanger.Enabled = True
			Case "Thief"
				optThief.Enabled = True
			Case "Warrior"
				optWarrior.Enabled = True
		End Select
	End Sub

	''' <summary>
	''' Shade is enabled only under Evil and Aracoix only under Good. The other races are enabled
	''' whatever the alignment is.
	''' </summary>
	Protected Sub enableRace(ByVal raceToEnable As String)
		Select Case raceToEnable
			Case "Human"
				optHuman.Enabled = True
			Case "Elf"
				optElf.Enabled = True
			Case "Dwarf"
				optDwarf.Enabled = True
			Case "Ogier"
				optOgier.Enabled = True
			Case "Minotaur"
				optMinotaur.Enabled = True
			Case "Half Giant"
				optHalfGiant.Enabled = True
			Case "Shade"
				If characterAlignment = "Evil" Then
					optShade.Enabled = True
				End If
			Case "Aracoix"
				If characterAlignment = "Good" Then
					optAracoix.Enabled = True
				End If
		End Select
	End Sub

	''' <summary>
	''' If the class being disabled is the selected one, the selection moves to Warrior first, so
	''' the selected class is not left disabled. Checking Warrior fires classChange("Warrior"),
	''' which reloads the stats and the pool.
	''' </summary>
	Protected Sub disableClass(ByVal classToDisable As String)
		Select Case classToDisable
			Case "Anti-Paladin"
				If optAntiPaladin.Checked = True Then
					optAntiPaladin.Checked = False
					optWarrior.Checked = True
				End If
				optAntiPaladin.Enabled = False
			Case "Artificer"
				If optArtificer.Checked = True Then
					optArtificer.Checked = False
					optWarrior.Checked = True
				End If
				optArtificer.Enabled = False
			Case "Barbarian"
				If optBarbarian.Checked = True Then
					optBarbarian.Checked = False
					optWarrior.Checked = True
				End If
				optBarbarian.Enabled = False
			Case "Bard"
				If optBard.Checked = True Then
					optBard.Checked = False
					optWarrior.Checked = True
				End If
				optBard.Enabled = False
			Case "Chaos Cleric"
				If optChaosCleric.Checked = True Then
					optChaosCleric.Checked = False
					optWarrior.Checked = True
				End If
				optChaosCleric.Enabled = False
			Case "Druid"
				If optDruid.Checked = True Then
					optDruid.Checked = False
					optWarrior.Checked = True
				End If
				optDruid.Enabled = False
			Case "Mage"
				If optMage.Checked = True Then
					optMage.Checked = False
					optWarrior.Checked = True
				End If
				optMage.Enabled = False
			Case "Autumn Monk"
				If optMonkAutumn.Checked = True Then
					optMonkAutumn.Checked = False
					optWarrior.Checked = True
				End If
				optMonkAutumn.Enabled = False
			Case "Spring Monk"
				If optMonkSpring.Checked = True Then
					optMonkSpring.Checked = False
					optWarrior.Checked = True
				End If
				optMonkSpring.Enabled = False
			Case "Summer Monk"
				If optMonkSummer.Checked = True Then
					optMonkSummer.Checked = False
					optWarrior.Checked = True
				End If
				optMonkSummer.Enabled = False
			Case "Winter Monk"
				If optMonkWinter.Checked = True Then
					optMonkWinter.Checked = False
					optWarrior.Checked = True
				End If
				optMonkWinter.Enabled = False
			Case "Order Cleric"
				If optOrderCleric.Checked = True Then
					optOrderCleric.Checked = False
					optWarrior.Checked = True
				End If
				optOrderCleric.Enabled = False
			Case "Paladin"
				If optPaladin.Checked = True Then
					optPaladin.Checked = False
					optWarrior.Checked = True
				End If
				optPaladin.Enabled = False
			Case "Ranger"
				If optRanger.Checked = True Then
					optRanger.Checked = False
					optWarrior.Checked = True
				End If
				optRanger.Enabled = False
			Case "Thief"
				If optThief.Checked = True Then
					optThief.Checked = False
					optWarrior.Checked = True
				End If
				optThief.Enabled = False
			Case "Warrior"
				' Warrior has no fallback here, so disabling it while it is checked leaves it
				' selected.
				optWarrior.Enabled = False
		End Select
	End Sub

	''' <summary>
	''' This mirrors disableClass, with Human as the fallback. Checking Human fires
	''' raceChange("Human"), which re-enables classes and resets the stats.
	''' </summary>
	Protected Sub disableRace(ByVal raceToDisable As String)
		Select Case raceToDisable
			Case "Human"
				' Human has no fallback, so it stays selected even if disabled.
				optHuman.Enabled = False
			Case "Elf"
				If optElf.Checked = True Then
					optElf.Checked = False
					optHuman.Checked = True
				End If
				optElf.Enabled = False
			Case "Dwarf"
				If optDwarf.Checked = True Then
					optDwarf.Checked = False
					optHuman.Checked = True
				End If
				optDwarf.Enabled = False
			Case "Ogier"
				If optOgier.Checked = True Then
					optOgier.Checked = False
					optHuman.Checked = True
				End If
				optOgier.Enabled = False
			Case "Minotaur"
				If optMinotaur.Checked = True Then
					optMinotaur.Checked = False
					optHuman.Checked = True
				End If
				optMinotaur.Enabled = False
			Case "Half Giant"
				If optHalfGiant.Checked = True Then
					optHalfGiant.Checked = False
					optHuman.Checked = True
				End If
				optHalfGiant.Enabled = False
			Case "Shade"
				If optShade.Checked = True Then
					optShade.Checked = False
					optHuman.Checked = True
				End If
				optShade.Enabled = False
			Case "Aracoix"
				If optAracoix.Checked = True Then
					optAracoix.Checked = False
					optHuman.Checked = True
				End If
				optAracoix.Enabled = False
		End Select
	End Sub

	''' <summary>
	''' This runs in two stages. The race sets the base values and the fixed maximum labels, then
	''' the class sets each spinner's range around those bases. Afterwards the pool, the modifiers
	''' and the spinner values are reset to match.
	''' </summary>
	Protected Sub updateMaxStatsDisplay()
		Select Case characterRace
			Case "Human"
				strength = 16
				intelligence = 17
				wisdom = 16
				dexterity = 16
				constitution = 16
				charisma = 17

				' These labels are fixed text for each race and are not computed from the spinner
				' ranges. For example, Human strength has a base of 16 and shows 21 here.
				lblTransMaxStrength.Text = "21"
				lblTransMaxIntelligence.Text = "23"
				lblTransMaxWisdom.Text = "22"
				lblTransMaxDexterity.Text = "21"
				lblTransMaxConstitution.Text = "20"
				lblTransMaxCharisma.Text = "23"
			Case "Elf"
				strength = 14
				intelligence = 18
				wisdom = 17
				dexterity = 18
				constitution = 13
				charisma = 18

				lblTransMaxStrength.Text = "19"
				lblTransMaxIntelligence.Text = "24"
				lblTransMaxWisdom.Text = "22"
				lblTransMaxDexterity.Text = "24"
				lblTransMaxConstitution.Text = "17"
				lblTransMaxCharisma.Text = "24"
			Case "Dwarf"
				strength = 17
				intelligence = 17
				wisdom = 18
				dexterity = 13
				constitution = 17
				charisma = 16

				lblTransMaxStrength.Text = "22"
				lblTransMaxIntelligence.Text = "23"
				lblTransMaxWisdom.Text = "23"
				lblTransMaxDexterity.Text = "17"
				lblTransMaxConstitution.Text = "23"
				lblTransMaxCharisma.Text = "22"
			Case "Ogier"
				strength = 17
				intelligence = 17
				wisdom = 18
				dexterity = 14
				constitution = 16
				charisma = 16

				lblTransMaxStrength.Text = "22"
				lblTransMaxIntelligence.Text = "22"
				lblTransMaxWisdom.Text = "24"
				lblTransMaxDexterity.Text = "18"
				lblTransMaxConstitution.Text = "22"
				lblTransMaxCharisma.Text = "22"
			Case "Minotaur"
				strength = 18
				intelligence = 15
				wisdom = 15
				dexterity = 16
				constitution = 18
				charisma = 16

				lblTransMaxStrength.Text = "23"
				lblTransMaxIntelligence.Text = "21"
				lblTransMaxWisdom.Text = "21"
				lblTransMaxDexterity.Text = "21"
				lblTransMaxConstitution.Text = "23"
				lblTransMaxCharisma.Text = "21"
			Case "Half Giant"
				strength = 19
				intelligence = 14
				wisdom = 17
				dexterity = 14
				constitution = 18
				charisma = 16

				lblTransMaxStrength.Text = "24"
				lblTransMaxIntelligence.Text = "20"
				lblTransMaxWisdom.Text = "22"
				lblTransMaxDexterity.Text = "18"
				lblTransMaxConstitution.Text = "24"
				lblTransMaxCharisma.Text = "22"
			Case "Shade"
				strength = 16
				intelligence = 16
				wisdom = 16
				dexterity = 18
				constitution = 16
				charisma = 16

				lblTransMaxStrength.Text = "22"
				lblTransMaxIntelligence.Text = "22"
				lblTransMaxWisdom.Text = "22"
				lblTransMaxDexterity.Text = "24"
				lblTransMaxConstitution.Text = "20"
				lblTransMaxCharisma.Text = "20"
			Case "Aracoix"
				strength = 17
				intelligence = 15
				wisdom = 16
				dexterity = 18
				constitution = 16
				charisma = 15

				lblTransMaxStrength.Text = "22"
				lblTransMaxIntelligence.Text = "21"
				lblTransMaxWisdom.Text = "22"
				lblTransMaxDexterity.Text = "23"
				lblTransMaxConstitution.Text = "21"
				lblTransMaxCharisma.Text = "21"
		End Select

		' Every class sets the minimum at base minus 2 and the maximum at base plus 1 or plus 2.
		' For example, Human Warrior strength 16 gives 14..18, and Elf Mage intelligence 18 gives
		' 16..20.
		Select Case characterClass
			Case "Anti-Paladin"
				' Set number controls to appropriate values
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 2
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 1
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 2
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 1
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 1
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
			Case "Artificer"
				' Set number controls to appropriate values
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 1
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 2
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 2
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 1
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 1
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
			Case "Barbarian"
				' Set number controls to appropriate values
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 2
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 1
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 1
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 1
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 2
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
			Case "Bard"
				' Set number controls to appropriate values
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 1
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 1
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 1
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 2
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 1
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 2
			Case "Chaos Cleric"
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 1
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 2
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 2
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 1
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 1
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
			Case "Druid"
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 1
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 2
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 2
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 1
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 1
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
			Case "Mage"
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 1
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 2
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 2
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 1
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 1
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
			Case "Autumn Monk"
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 1
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 1
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 2
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 1
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 2
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
			Case "Spring Monk"
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 1
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 1
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 2
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 1
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 2
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
			Case "Summer Monk"
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 1
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 1
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 2
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 1
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 2
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
			Case "Winter Monk"
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 1
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 1
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 2
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 1
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 2
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
			Case "Order Cleric"
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 1
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 2
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 2
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 1
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 1
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
			Case "Paladin"
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 2
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 1
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 2
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 1
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 1
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
			Case "Ranger"
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 1
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 1
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 2
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 2
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 1
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
			Case "Thief"
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 1
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 2
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 1
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 2
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 1
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
			Case "Warrior"
				' Set number controls to appropriate values
				txtStrength.Minimum = strength - 2
				txtStrength.Maximum = strength + 2
				txtIntelligence.Minimum = intelligence - 2
				txtIntelligence.Maximum = intelligence + 1
				txtWisdom.Minimum = wisdom - 2
				txtWisdom.Maximum = wisdom + 1
				txtDexterity.Minimum = dexterity - 2
				txtDexterity.Maximum = dexterity + 1
				txtConstitution.Minimum = constitution - 2
				txtConstitution.Maximum = constitution + 2
				txtCharisma.Minimum = charisma - 2
				txtCharisma.Maximum = charisma + 1
		End Select

		' The pool and the modifiers are reset before the values are set, so that the invariant
		' pointsLeft + the sum of the modifiers = 3 holds again from the base values.
		pointsLeft = 3
		lblPointsRemaining.Text = pointsLeft.ToString
		strMod = 0
		intMod = 0
		wisMod = 0
		dexMod = 0
		conMod = 0
		chaMod = 0
		' The ranges above must be set before Value, because NumericUpDown throws
		' ArgumentOutOfRangeException for a Value outside Minimum..Maximum. For example, going
		' from Elf Warrior to Half Giant Warrior moves strength from a 12..16 range to 17..21, and
		' assigning 19 under the old range would throw. Assigning Value fires ValueChanged, but
		' the handlers ignore it unless that stat has focus.
		txtStrength.Value = strength
		txtIntelligence.Value = intelligence
		txtWisdom.Value = wisdom
		txtDexterity.Value = dexterity
		txtConstitution.Value = constitution
		txtCharisma.Value = charisma

		' The label shows the range as "minimum/maximum", for example "14/18" for Human Warrior
		' strength.
		lblMaxStrength.Text = txtStrength.Minimum.ToString & "/" & txtStrength.Maximum.ToString
		lblMaxIntelligence.Text = txtIntelligence.Minimum.ToString & "/" & txtIntelligence.Maximum.ToString
		lblMaxWisdom.Text = txtWisdom.Minimum.ToString & "/" & txtWisdom.Maximum.ToString
		lblMaxDexterity.Text = txtDexterity.Minimum.ToString & "/" & txtDexterity.Maximum.ToString
		lblMaxConstitution.Text = txtConstitution.Minimum.ToString & "/" & txtConstitution.Maximum.ToString
		lblMaxCharisma.Text = txtCharisma.Minimum.ToString & "/" & txtCharisma.Maximum.ToString
	End Sub

	Private Sub cmdCreateCharacter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateCharacter.Click
		' Check for valid name 
		If txtName.Text.Length = 0 Then
			' An empty name stops the click before any connection is made.
			MsgBox("You must enter a name for your character.", MsgBoxStyle.OkOnly, "Invalid Character Name")
			Exit Sub
		Else
			Dim i As Integer
			' Char.IsLetter accepts any Unicode letter, so accented names pass, while spaces,
			' digits, hyphens and apostrophes are refused.
			For i = 0 To txtName.Text.Length - 1
				If Not Char.IsLetter(txtName.Text.Chars(i)) Then
					MsgBox("Non-alphabetical characters are not allowed in your name.", MsgBoxStyle.OkOnly, "Invalid Character Name")
					Exit Sub
				End If
			Next
		End If

		' String.Equals compares ordinally and is case-sensitive. The passwords are compared for a
		' match before their length is checked.
		If Not txtPassword.Text.Equals(txtConfirmPassword.Text) Then
			MsgBox("Passwords do not match!", MsgBoxStyle.OkOnly, "Invalid Password")
			Exit Sub
		Else
			' Length counts UTF-16 characters.
			If txtPassword.Text.Length < 6 Then
				MsgBox("Password must be at least 6 characters long and contain at least one non-alphabetic character.", MsgBoxStyle.OkOnly, "Invalid Password")
				Exit Sub
			Else
				Dim i As Integer
				Dim nonAlpha As Boolean = False

				' The loop scans the whole password and only sets the flag. For example, "secret"
				' fails, while "secr3t" and even "123456" pass, because any non-letter counts.
				For i = 0 To txtPassword.Text.Length - 1
					If Not Char.IsLetter(txtPassword.Text.Chars(i)) Then
						nonAlpha = True
					End If
				Next

				If nonAlpha = False Then
					MsgBox("Password must be at least 6 characters long and contain at least one non-alphabetic character.", MsgBoxStyle.OkOnly, "Invalid Password")
					Exit Sub
				End If
			End If
		End If


		' The button stays hidden during the server session so a second click cannot open
		' another connection. It reappears on success, on a name already in use or on a
		' telnet error.
		cmdCreateCharacter.Visible = False
		' Only the connection starts here. Every later step is driven by the server's prompts
		' through telnet_DataArrival.
		generateCharacter()
	End Sub

	''' <summary>
	''' Patrons 1, 3, 5 and 7 select Good, patrons 2, 4, 6 and 8 select Evil, and patron 9 selects
	''' Renegade. Both the cleared and the newly checked button fire, so the alignment ends as set
	''' by whichever handler runs last.
	''' </summary>
	Private Sub optPatron1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPatron1.CheckedChanged
		selectGoodPatron()
	End Sub
	Private Sub optPatron2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPatron2.CheckedChanged
		selectEvilPatron()
	End Sub
	Private Sub optPatron3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPatron3.CheckedChanged
		selectGoodPatron()
	End Sub
	Private Sub optPatron4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPatron4.CheckedChanged
		selectEvilPatron()
	End Sub
	Private Sub optPatron5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPatron5.CheckedChanged
		selectGoodPatron()
	End Sub
	Private Sub optPatron6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPatron6.CheckedChanged
		selectEvilPatron()
	End Sub
	Private Sub optPatron7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPatron7.CheckedChanged
		selectGoodPatron()
	End Sub
	Private Sub optPatron8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPatron8.CheckedChanged
		selectEvilPatron()
	End Sub
	Private Sub optPatron9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPatron9.CheckedChanged
		selectRenegade()
	End Sub

#End Region

#Region "Character Patron and alignment stuff"

	''' <summary>
	''' The alignment is assigned first because enableClass and enableRace read it. Setting it later
	''' would leave Paladin, Order Cleric and Ogier checked against the old alignment.
	''' </summary>
	Protected Sub selectGoodPatron()
		characterAlignment = "Good"
		enableClass("Paladin")
		enableClass("Order Cleric")
		' If Anti-Paladin or Chaos Cleric is selected, the selection moves to Warrior and the
		' stats and pool reset.
		disableClass("Anti-Paladin")
		disableClass("Chaos Cleric")
		enableRace("Ogier")
		' If Shade is selected, the selection moves to Human, which reloads the base stats.
		disableRace("Shade")
	End Sub

	''' <summary>
	''' This mirrors selectGoodPatron. Setting the alignment first is what lets enableClass turn on
	''' Anti-Paladin and Chaos Cleric, and lets enableRace turn on Shade.
	''' </summary>
	Protected Sub selectEvilPatron()
		characterAlignment = "Evil"
		disableClass("Paladin")
		disableClass("Order Cleric")
		enableClass("Anti-Paladin")
		enableClass("Chaos Cleric")
		disableRace("Ogier")
		enableRace("Shade")
	End Sub

	''' <summary>
	''' Renegade enables nothing. All four alignment-bound classes and both Ogier and Shade are
	''' disabled, with the usual Warrior or Human fallback.
	''' </summary>
	Protected Sub selectRenegade()
		characterAlignment = "Renegade"
		disableClass("Paladin")
		disableClass("Order Cleric")
		disableClass("Anti-Paladin")
		disableClass("Chaos Cleric")
		disableRace("Ogier")
		disableRace("Shade")
	End Sub

#End Region

#Region "Telnet Event Handlers"

	''' <summary>
	''' This accumulates text across dataReceived calls until a known prompt appears. It starts as
	''' Nothing, and VB's &amp; treats Nothing as an empty string.
	''' </summary>
	Private buffer As String

	Private Sub telnet_DataArrival(ByRef inputString As String) Handles telnet.dataReceived
		' A prompt may arrive split over several chunks, so text that matches nothing is kept and
		' rechecked when more arrives. Each matched prompt clears the buffer so that the same text
		' is not answered twice.
		buffer &= inputString

		' This is checked before the plain "Password:" prompt. If the rejection and a fresh prompt
		' land in the same buffer, the session ends instead of sending the password again.
		If buffer.IndexOf("Password incorrect.") > -1 Then
			' Name exists, but password doesn't match
			MsgBox("That character name is already in use.", MsgBoxStyle.OkOnly, "Character Already Exists")

			' The session ends here, and the button comes back so the user can pick another name.
			telnet.disconnect()
			cmdCreateCharacter.Visible = True
			buffer = ""
		ElseIf buffer.IndexOf("By what name do you wish to be known?") > -1 Then
			' The name goes out in lowercase, as typed apart from case.
			telnet.sendData(txtName.Text.ToLower & vbCrLf)
			buffer = ""
		ElseIf buffer.IndexOf("Did I get that right, ") > -1 Then
			' This confirms the name the server echoes back.
			telnet.sendData("Y" & vbCrLf)
			buffer = ""
		ElseIf buffer.IndexOf("Enter new password:") > -1 Then
			' The new-password prompt gets the password, and the re-type prompt gets the
			' confirmation. The click handler has already required the two to match.
			telnet.sendData(txtPassword.Text & vbCrLf)
			buffer = ""
		ElseIf buffer.IndexOf("Re-type new password:") > -1 Then
			telnet.sendData(txtConfirmPassword.Text & vbCrLf)
			buffer = ""
		ElseIf buffer.IndexOf("Password:") > -1 Then
			' This answers a password prompt for a name that already exists. A wrong password
			' shows up as "Password incorrect." on the next pass.
			telnet.sendData(txtPassword.Text & vbCrLf)
			buffer = ""
		ElseIf buffer.IndexOf("What is your last name [enter for none]?") > -1 Then
			' An empty last name sends a bare line end, which answers the "enter for none" prompt.
			telnet.sendData(txtLastName.Text.ToLower & vbCrLf)

			If txtLastName.Text = "" Then
			End If

			buffer = ""
		ElseIf buffer.IndexOf("What is your sex (M/F)?") > -1 Then
			' Any choice other than Male sends F.
			If optMale.Checked Then
				telnet.sendData("M" & vbCrLf)
			Else
				telnet.sendData("F" & vbCrLf)
			End If

			buffer = ""
		ElseIf buffer.IndexOf("Select a Race:") > -1 Then
			' Each race sends one letter. A race string matching no case sends nothing and leaves
			' the server waiting.
			Select Case characterRace
				Case "Human"
					telnet.sendData("H" & vbCrLf)
				Case "Elf"
					telnet.sendData("E" & vbCrLf)
				Case "Dwarf"
					telnet.sendData("D" & vbCrLf)
				Case "Aracoix"
					telnet.sendData("A" & vbCrLf)
				Case "Minotaur"
					telnet.sendData("M" & vbCrLf)
				Case "Shade"
					telnet.sendData("S" & vbCrLf)
				Case "Ogier"
					telnet.sendData("O" & vbCrLf)
				Case "Half Giant"
					telnet.sendData("G" & vbCrLf)
			End Select

			buffer = ""
		ElseIf buffer.IndexOf("Select a Class:") > -1 Then
			' The letters are sent exactly as written, and their case differs between classes. For
			' example, Anti-Paladin sends "A" while Artificer sends "f".
			Select Case characterClass
				Case "Anti-Paladin"
					telnet.sendData("A" & vbCrLf)
				Case "Artificer"
					telnet.sendData("f" & vbCrLf)
				Case "Barbarian"
					telnet.sendData("n" & vbCrLf)
				Case "Bard"
					telnet.sendData("B" & vbCrLf)
				Case "Chaos Cleric"
					telnet.sendData("C" & vbCrLf)
				Case "Druid"
					telnet.sendData("D" & vbCrLf)
				Case "Mage"
					telnet.sendData("M" & vbCrLf)
				Case "Autumn Monk"
					telnet.sendData("u" & vbCrLf)
				Case "Spring Monk"
					telnet.sendData("S" & vbCrLf)
				Case "Summer Monk"
					telnet.sendData("e" & vbCrLf)
				Case "Winter Monk"
					telnet.sendData("i" & vbCrLf)
				Case "Order Cleric"
					telnet.sendData("O" & vbCrLf)
				Case "Paladin"
					telnet.sendData("P" & vbCrLf)
				Case "Ranger"
					telnet.sendData("R" & vbCrLf)
				Case "Thief"
					telnet.sendData("T" & vbCrLf)
				Case "Warrior"
					telnet.sendData("W" & vbCrLf)
			End Select

			buffer = ""
		ElseIf buffer.IndexOf("Select a Patron God:") > -1 Then
			' The number of the first checked patron is sent. If no patron is checked, nothing is
			' sent.
			If optPatron1.Checked Then
				telnet.sendData("1" & vbCrLf)
			ElseIf optPatron2.Checked Then
				telnet.sendData("2" & vbCrLf)
			ElseIf optPatron3.Checked Then
				telnet.sendData("3" & vbCrLf)
			ElseIf optPatron4.Checked Then
				telnet.sendData("4" & vbCrLf)
			ElseIf optPatron5.Checked Then
				telnet.sendData("5" & vbCrLf)
			ElseIf optPatron6.Checked Then
				telnet.sendData("6" & vbCrLf)
			ElseIf optPatron7.Checked Then
				telnet.sendData("7" & vbCrLf)
			ElseIf optPatron8.Checked Then
				telnet.sendData("8" & vbCrLf)
			ElseIf optPatron9.Checked Then
				telnet.sendData("9" & vbCrLf)
			End If

			buffer = ""
		ElseIf buffer.IndexOf("Current Abilities:") > -1 Then
			' Only nonzero modifiers are sent, with their sign. For example, strength raised twice
			' and wisdom lowered once send "str 2" and then "wis -1".
			If strMod <> 0 Then
				telnet.sendData("str " & strMod.ToString & vbCrLf)
			End If
			If intMod <> 0 Then
				telnet.sendData("int " & intMod.ToString & vbCrLf)
			End If
			If wisMod <> 0 Then
				telnet.sendData("wis " & wisMod.ToString & vbCrLf)
			End If
			If dexMod <> 0 Then
				telnet.sendData("dex " & dexMod.ToString & vbCrLf)
			End If
			If conMod <> 0 Then
				telnet.sendData("con " & conMod.ToString & vbCrLf)
			End If
			If chaMod <> 0 Then
				telnet.sendData("cha " & chaMod.ToString & vbCrLf)
			End If
			' The rest of the sequence is sent back-to-back in this handler, without reading any
			' reply between the commands.
			telnet.sendData("done" & vbCrLf)
			telnet.sendData("Y" & vbCrLf)
			telnet.sendData(vbCrLf)
			telnet.sendData(vbCrLf)
			telnet.sendData(vbCrLf)
			telnet.sendData("display all" & vbCrLf)
			telnet.sendData("recall" & vbCrLf)
			telnet.sendData("e" & vbCrLf)
			telnet.sendData("n" & vbCrLf)
			telnet.sendData("rent" & vbCrLf)

			' The success message is shown as soon as the commands are sent. It does not wait for
			' the server's reply to them.
			MsgBox("Your character has successfully been created!", MsgBoxStyle.OkOnly, txtName.Text & " Has Been Created!")

			' Disconnecting and showing the button again make the form ready for another
			' character.
			telnet.disconnect()
			cmdCreateCharacter.Visible = True

			' No further action
			buffer = ""
		End If
	End Sub

#End Region

#Region "Character Creator"

	Protected Sub generateCharacter()
		' The connection details come from the "host" and "port" keys in appSettings and are
		' passed as strings.
		rolls = 0

		' Now, connect
		telnet.connect(ConfigurationManager.AppSettings("host"), ConfigurationManager.AppSettings("port"))
	End Sub

	''' <summary>
	''' Nothing is sent on connect. The exchange starts when the server's first prompt reaches
	''' telnet_DataArrival.
	''' </summary>
	Private Sub telnet_ConnectEvent() Handles telnet.connectEvent
	End Sub

	''' <summary>
	''' On a telnet error the session is dropped and the button is shown again, so the user can
	''' retry. An exception thrown while disconnecting is reported in a message box instead of
	''' propagating.
	''' </summary>
	Private Sub telnet_Error(ByRef errorMessage As String) Handles telnet.errorOccurred
		Try
			telnet.disconnect()
			cmdCreateCharacter.Visible = True
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub

#End Region

	''' <summary>
	''' This trades one point at a time between the pool and the stat. A rise costs a point while
	''' any remain, and a fall refunds one while the pool is below maxPoints. A refused change snaps
	''' the spinner back to the stored value.
	''' </summary>
	Private Sub txtStrength_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStrength.ValueChanged
		' Changes made by code (updateMaxStatsDisplay, or the snap-back below) happen without
		' focus and are ignored. Only user changes count, which is why PreFilterMessage moves
		' focus on a press.
		If txtStrength.Focused Then
			If txtStrength.Value > strength Then
				If pointsLeft > 0 Then
					' do point subtraction from the pool
					pointsLeft = pointsLeft - 1
					' add to the points
					strength += 1
					' Each event moves the stored stat by exactly one step. For example, Human
					' strength 16 raised once gives strength 17, strMod 1 and pointsLeft 2.
					strMod += 1
				Else
					' Resetting Value fires ValueChanged again while the spinner is focused.
					' Because Value then equals strength, neither branch runs, and only the label
					' is rewritten.
					txtStrength.Value = strength
					txtStrength.Refresh()
				End If
			ElseIf txtStrength.Value < strength Then
				' Lowering refunds a point. For example, pointsLeft 3 with strength lowered to 15
				' gives pointsLeft 4 and strMod -1.
				If pointsLeft < maxPoints Then
					pointsLeft = pointsLeft + 1
					strength -= 1
					strMod -= 1
				Else
					txtStrength.Value = strength
					txtStrength.Refresh()
				End If
			End If

			' The label is refreshed on every focused change, including a refused one.
			lblPointsRemaining.Text = pointsLeft.ToString
		End If
	End Sub

	Private Sub txtIntelligence_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIntelligence.ValueChanged
		If txtIntelligence.Focused Then
			' The same point rules as strength apply. For example, Elf intelligence 18 raised once
			' gives 19, intMod 1 and pointsLeft 2.
			If txtIntelligence.Value > intelligence Then
				If pointsLeft > 0 Then
					' do point subtraction from the pool
					pointsLeft = pointsLeft - 1
					' add to the points
					intelligence += 1
					intMod += 1
				Else
					txtIntelligence.Value = intelligence
					txtIntelligence.Refresh()
				End If
			ElseIf txtIntelligence.Value < intelligence Then
				' Lowering intelligence returns a point to the pool, up to the maxPoints cap.
				If pointsLeft < maxPoints Then
					pointsLeft = pointsLeft + 1
					intelligence -= 1
					intMod -= 1
				Else
					txtIntelligence.Value = intelligence
					txtIntelligence.Refresh()
				End If
			End If

			lblPointsRemaining.Text = pointsLeft.ToString
		End If
	End Sub

	Private Sub txtWisdom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWisdom.ValueChanged
		If txtWisdom.Focused Then
			' The same rules apply. For example, Dwarf wisdom 18 raised twice with 3 points gives
			' 20 and wisMod 2, leaving pointsLeft 1.
			If txtWisdom.Value > wisdom Then
				If pointsLeft > 0 Then
					' do point subtraction from the pool
					pointsLeft = pointsLeft - 1
					' add to the points
					wisdom += 1
					wisMod += 1
				Else
					' A rise attempted with no points left puts the stored value back into the
					' spinner.
					txtWisdom.Value = wisdom
					txtWisdom.Refresh()
				End If
			ElseIf txtWisdom.Value < wisdom Then
				If pointsLeft < maxPoints Then
					pointsLeft = pointsLeft + 1
					wisdom -= 1
					wisMod -= 1
				Else
					txtWisdom.Value = wisdom
					txtWisdom.Refresh()
				End If
			End If

			lblPointsRemaining.Text = pointsLeft.ToString
		End If
	End Sub

	Private Sub txtDexterity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDexterity.ValueChanged
		If txtDexterity.Focused Then
			' The same rules apply. For example, Shade dexterity 18 lowered by 2 to the range
			' minimum of 16 gives dexMod -2 and adds 2 to the pool.
			If txtDexterity.Value > dexterity Then
				If pointsLeft > 0 Then
					' do point subtraction from the pool
					pointsLeft = pointsLeft - 1
					' add to the points
					dexterity += 1
					dexMod += 1
				Else
					txtDexterity.Value = dexterity
					txtDexterity.Refresh()
				End If
			ElseIf txtDexterity.Value < dexterity Then
				If pointsLeft < maxPoints Then
					pointsLeft = pointsLeft + 1
					dexterity -= 1
					dexMod -= 1
				Else
					txtDexterity.Value = dexterity
					txtDexterity.Refresh()
				End If
			End If

			lblPointsRemaining.Text = pointsLeft.ToString
		End If
	End Sub

	Private Sub txtConstitution_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstitution.ValueChanged
		If txtConstitution.Focused Then
			' The same rules apply. The Barbarian, Warrior and monk ranges allow up to two points
			' into constitution, so with 3 points, constitution 16 can go to 18.
			If txtConstitution.Value > constitution Then
				If pointsLeft > 0 Then
					' do point subtraction from the pool
					pointsLeft = pointsLeft - 1
					' add to the points
					constitution += 1
					conMod += 1
				Else
					txtConstitution.Value = constitution
					txtConstitution.Refresh()
				End If
			ElseIf txtConstitution.Value < constitution Then
				If pointsLeft < maxPoints Then
					pointsLeft = pointsLeft + 1
					constitution -= 1
					conMod -= 1
				Else
					txtConstitution.Value = constitution
					txtConstitution.Refresh()
				End If
			End If

			lblPointsRemaining.Text = pointsLeft.ToString
		End If
	End Sub

	Private Sub txtCharisma_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCharisma.ValueChanged
		If txtCharisma.Focused Then
			' The same rules apply. Once all 3 points are spent elsewhere, the first rise in
			' charisma is refused and snapped back.
			If txtCharisma.Value > charisma Then
				If pointsLeft > 0 Then
					' do point subtraction from the pool
					pointsLeft = pointsLeft - 1
					' add to the points
					charisma += 1
					chaMod += 1
				Else
					txtCharisma.Value = charisma
					txtCharisma.Refresh()
				End If
			ElseIf txtCharisma.Value < charisma Then
				' Lowering charisma refunds a point. Because of the minus-2 minimum, this stat can
				' return at most 2 points.
				If pointsLeft < maxPoints Then
					pointsLeft = pointsLeft + 1
					charisma -= 1
					chaMod -= 1
				Else
					txtCharisma.Value = charisma
					txtCharisma.Refresh()
				End If
			End If

			lblPointsRemaining.Text = pointsLeft.ToString
		End If
	End Sub
End Class

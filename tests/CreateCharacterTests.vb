''' <summary>
''' Starts the stand-in game server on the port of the tests' App.config and keeps what it prints.
''' </summary>
Public Class GameServerProcess
	Implements IDisposable

	Private ReadOnly server As Process
	Private ReadOnly printed As New BlockingCollection(Of String)

	Public Sub New()
		' Runs GameServer.exe under mono from the test output folder on the App.config port, with
		' standard output redirected so that it can be read line by line.
		server = Process.Start(New ProcessStartInfo("mono", "GameServer.exe " & ConfigurationManager.AppSettings("port")) With {
			.WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False, .RedirectStandardOutput = True})
		' A null line marks the end of output and is skipped.
		AddHandler server.OutputDataReceived, Sub(sender, e) If e.Data IsNot Nothing Then printed.Add(e.Data)
		server.BeginOutputReadLine()
		Assert.StartsWith("Listening", nextLine())
	End Sub

	Friend Function nextLine() As String
		Dim line As String = Nothing
		' Waits up to 20000 ms, then fails the test.
		Assert.True(printed.TryTake(line, 20000), "The stand-in printed nothing.")
		Return line
	End Function

	Public Sub Dispose() Implements IDisposable.Dispose
		' Ending the process frees the configured port, which PromptTests and FormTests listen on
		' later.
		server.Kill()
		server.WaitForExit()
	End Sub

End Class

''' <summary>
''' Create Character through the real form and Telnet class against the stand-in over loopback.
''' </summary>
Public Class CreateCharacterTests
	Implements IClassFixture(Of GameServerProcess)

	Private ReadOnly server As GameServerProcess

	Public Sub New(ByVal server As GameServerProcess)
		Me.server = server
	End Sub

	''' <summary>
	''' Presses Create Character and waits until the session has ended and the button is back.
	''' </summary>
	Private Function create(ByVal form As frmCharacterGenerator) As List(Of String)
		Using messages As New MessageBoxes
			form.cmdCreateCharacter.PerformClick()
			' The button is hidden as soon as the click returns; waitFor then handles messages,
			' and with them the Telnet events, until it shows again.
			Assert.False(form.cmdCreateCharacter.Visible)
			waitFor(Function() form.cmdCreateCharacter.Visible)
			Return messages.shown
		End Using
	End Function

	<Fact>
	Public Sub createsTheCharacterOnTheServer()
		onForm(Sub(form)
				   enter(form, "Aleksa", "secret1")
				   form.txtLastName.Text = "Stone"
				   form.optFemale.PerformClick()
				   form.optDwarf.PerformClick()
				   form.optBarbarian.PerformClick()
				   form.optPatron5.PerformClick()
				   arrows(form.txtStrength, 2)
				   arrows(form.txtCharisma, -1)
				   Assert.Equal({"Aleksa Has Been Created!: Your character has successfully been created!"}, create(form))
				   Assert.Equal("aleksa, stone, F, Dwarf, Barbarian, patron 5, str 2 int 0 wis 0 dex 0 con 0 cha -1", server.nextLine())
			   End Sub)
	End Sub

	<Fact>
	Public Sub refusesANameInUseAndThenTakesAnother()
		onForm(Sub(form)
				   enter(form, "Borin", "secret1")
				   Assert.Equal({"Borin Has Been Created!: Your character has successfully been created!"}, create(form))
				   Assert.StartsWith("borin, ", server.nextLine())

				   enter(form, "Borin", "other22")
				   Assert.Equal({"Character Already Exists: That character name is already in use."}, create(form))

				   enter(form, "Corin", "other22")
				   Assert.Equal({"Corin Has Been Created!: Your character has successfully been created!"}, create(form))
				   ' The start state gives an empty last name, M, Human, Warrior and patron 1.
				   Assert.Equal("corin, , M, Human, Warrior, patron 1, str 0 int 0 wis 0 dex 0 con 0 cha 0", server.nextLine())
			   End Sub)
	End Sub

End Class

Public Class NoServerTests

	<Fact>
	Public Sub createCharacterComesBackWhenNoServerListens()
		onForm(Sub(form)
				   enter(form, "Dara", "secret1")
				   Using messages As New MessageBoxes
					   form.cmdCreateCharacter.PerformClick()
					   waitFor(Function() form.cmdCreateCharacter.Visible)
					   ' No listener answers, so the session ends with no message box.
					   Assert.Empty(messages.shown)
				   End Using
			   End Sub)
	End Sub

End Class

''' <summary>
''' Create Character against a plain listener on the configured port that sends one prompt.
''' </summary>
Public Class PromptTests

	<Fact>
	Public Sub answersTheAbilityPromptAtTheStartOfTheText()
		Dim listener As New TcpListener(IPAddress.Loopback, CInt(ConfigurationManager.AppSettings("port")))
		listener.Start()
		Try
			onForm(Sub(form)
					   enter(form, "Evan", "secret1")
					   arrows(form.txtStrength, 1)
					   Using messages As New MessageBoxes
						   form.cmdCreateCharacter.PerformClick()
						   Using server As TcpClient = listener.AcceptTcpClient()
							   ' The prompt has no line break before it, so it is the very first
							   ' text received.
							   Dim prompt As Byte() = Text.Encoding.ASCII.GetBytes("Current Abilities: str 0 int 0")
							   server.GetStream().Write(prompt, 0, prompt.Length)
							   waitFor(Function() form.cmdCreateCharacter.Visible)
							   ' ReadToEnd returns once the form closes its side; one raise of
							   ' strength is answered as str 1, then done and Y.
							   Assert.StartsWith("str 1" & vbCrLf & "done" & vbCrLf & "Y" & vbCrLf, New IO.StreamReader(server.GetStream()).ReadToEnd())
						   End Using
						   Assert.Equal({"Evan Has Been Created!: Your character has successfully been created!"}, messages.shown)
					   End Using
				   End Sub)
		Finally
			' Stopping in Finally frees the port even when the test fails.
			listener.Stop()
		End Try
	End Sub

End Class

''' <summary>
''' A plain stand-in for the game's server, not a rebuild of it. It listens on 127.0.0.1 at the
''' port given as its argument (4000 when none), takes one connection after another and plays
''' the new-character dialogue that the Character Generator answers. Each character it keeps is
''' printed on standard output in one line and known for the rest of the run.
''' </summary>
Module GameServer

	Private Const IAC As Char = ChrW(255)
	Private Const WILL As Char = ChrW(251)
	Private Const WONT As Char = ChrW(252)
	Private Const ECHO As Char = ChrW(1)

	Private ReadOnly races As New Dictionary(Of String, String) From {
		{"H", "Human"}, {"E", "Elf"}, {"D", "Dwarf"}, {"A", "Aracoix"},
		{"M", "Minotaur"}, {"S", "Shade"}, {"O", "Ogier"}, {"G", "Half Giant"}}
	Private ReadOnly classes As New Dictionary(Of String, String) From {
		{"A", "Anti-Paladin"}, {"f", "Artificer"}, {"n", "Barbarian"}, {"B", "Bard"},
		{"C", "Chaos Cleric"}, {"D", "Druid"}, {"M", "Mage"}, {"u", "Autumn Monk"},
		{"S", "Spring Monk"}, {"e", "Summer Monk"}, {"i", "Winter Monk"}, {"O", "Order Cleric"},
		{"P", "Paladin"}, {"R", "Ranger"}, {"T", "Thief"}, {"W", "Warrior"}}
	Private ReadOnly passwords As New Dictionary(Of String, String)
	Private ReadOnly latin1 As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)
	Private stream As NetworkStream

	Sub Main(ByVal args As String())
		Dim port As Integer = If(args.Length > 0, CInt(args(0)), 4000)
		Dim listener As New TcpListener(IPAddress.Loopback, port)
		listener.Start()
		Console.WriteLine("Listening on 127.0.0.1:" & port)
		Do
			Using client As TcpClient = listener.AcceptTcpClient()
				stream = client.GetStream()
				Try
					play()
				Catch ex As IOException
					' The connection dropped: let it go and take the next one.
				End Try
			End Using
		Loop
	End Sub

	Private Sub play()
		Dim name As String = ""
		Do While name = ""
			name = ask("By what name do you wish to be known?").ToLower()
			If name <> "" AndAlso Not passwords.ContainsKey(name) AndAlso
				ask("Did I get that right, " & StrConv(name, VbStrConv.ProperCase) & " (Y/N)?", "Y", "N") = "N" Then
				name = ""
			End If
		Loop

		If passwords.ContainsKey(name) Then
			If askHidden("Password:") <> passwords(name) Then
				send(vbCrLf & "Password incorrect." & vbCrLf)
				Return
			End If
		Else
			Dim password As String
			Do
				password = askHidden("Enter new password:")
			Loop Until askHidden("Re-type new password:") = password
			Dim lastName As String = ask("What is your last name [enter for none]?")
			Dim sex As String = ask("What is your sex (M/F)?", "M", "F")
			send(vbCrLf & String.Join("  ", races.Select(Function(r) r.Key & ") " & r.Value)))
			Dim race As String = races(ask("Select a Race:", races.Keys.ToArray()))
			send(vbCrLf & String.Join("  ", classes.Select(Function(c) c.Key & ") " & c.Value)))
			Dim characterClass As String = classes(ask("Select a Class:", classes.Keys.ToArray()))
			Dim patron As String = ask("Select a Patron God:", "1", "2", "3", "4", "5", "6", "7", "8", "9")

			Dim changes As New Dictionary(Of String, Integer) From {
				{"str", 0}, {"int", 0}, {"wis", 0}, {"dex", 0}, {"con", 0}, {"cha", 0}}
			Do
				Dim abilities As String = String.Join(" ", changes.Select(Function(c) c.Key & " " & c.Value))
				Dim answer As String() = ask("Current Abilities: " & abilities).Split(" "c)
				Dim amount As Integer
				If answer.Length = 2 AndAlso changes.ContainsKey(answer(0)) AndAlso Integer.TryParse(answer(1), amount) Then
					changes(answer(0)) += amount
				ElseIf answer(0) = "done" AndAlso ask("Keep this character (Y/N)?", "Y", "N") = "Y" Then
					passwords(name) = password
					Console.WriteLine(String.Join(", ", name, lastName, sex, race, characterClass, "patron " & patron, abilities))
					Exit Do
				End If
			Loop
		End If

		' The game itself: a command a line until rent.
		Do
			send(vbCrLf & "> ")
		Loop Until readLine() = "rent"
		send(vbCrLf & "Goodbye." & vbCrLf)
	End Sub

	''' <summary>
	''' Puts the prompt on a new line and returns the answer. Where choices are given, any other
	''' answer gets the prompt again.
	''' </summary>
	Private Function ask(ByVal prompt As String, ByVal ParamArray choices As String()) As String
		Do
			send(vbCrLf & prompt & " ")
			Dim answer As String = readLine()
			If choices.Length = 0 OrElse choices.Contains(answer) Then Return answer
		Loop
	End Function

	''' <summary>
	''' Asks with the client's echo turned off, as a game server does for a password.
	''' </summary>
	Private Function askHidden(ByVal prompt As String) As String
		send(IAC & WILL & ECHO)
		Dim answer As String = ask(prompt)
		send(IAC & WONT & ECHO)
		Return answer
	End Function

	''' <summary>
	''' Reads one line, leaving out carriage returns and the client's telnet commands.
	''' </summary>
	Private Function readLine() As String
		Dim line As New System.Text.StringBuilder
		Do
			Dim b As Integer = stream.ReadByte()
			Select Case b
				Case -1
					Throw New IOException("The client closed the connection.")
				Case AscW(IAC)
					If stream.ReadByte() >= AscW(WILL) Then stream.ReadByte()
				Case 10
					Return line.ToString()
				Case 13
				Case Else
					line.Append(ChrW(b))
			End Select
		Loop
	End Function

	Private Sub send(ByVal text As String)
		Dim bytes As Byte() = latin1.GetBytes(text)
		stream.Write(bytes, 0, bytes.Length)
	End Sub

End Module

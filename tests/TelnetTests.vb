''' <summary>
''' The rules of the Telnet class that the form's session rests on, against a plain listener.
''' </summary>
Public Class TelnetTests

	<Fact>
	Public Sub takesCommandsOutOfTheTextAndEndsAsTheServerOrTheProgramCloses()
		Dim listener As New TcpListener(IPAddress.Loopback, 0)
		listener.Start()
		Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
		onForm(Sub(form)
				   Dim received As String = ""
				   Dim events As New List(Of String)
				   Dim telnet As New Global.Telnet.Telnet
				   AddHandler telnet.dataReceived, Sub(ByRef text As String) received &= text
				   AddHandler telnet.connectEvent, Sub() events.Add("connected")
				   AddHandler telnet.errorOccurred, Sub(ByRef message As String) events.Add("error")

				   ' Commands, a subnegotiation and an escaped 255, split across writes.
				   telnet.connect("localhost", port)
				   Using server As TcpClient = listener.AcceptTcpClient()
					   For Each piece As Byte() In New Byte()() {New Byte() {65, 255}, New Byte() {251, 1, 66, 255, 250, 24}, New Byte() {1, 255, 240, 67, 255}, New Byte() {255, 68, 255, 241}}
						   server.GetStream().Write(piece, 0, piece.Length)
						   Thread.Sleep(50)
					   Next
				   End Using
				   waitFor(Function() events.Count = 2)
				   Assert.Equal("ABC" & ChrW(255) & "D", received)
				   Assert.Equal({"connected", "error"}, events)

				   ' The program's own disconnect: all it sent arrives, and no event follows.
				   telnet.connect("localhost", port)
				   Using server As TcpClient = listener.AcceptTcpClient()
					   waitFor(Function() events.Count = 3)
					   telnet.sendData("rent" & vbCrLf)
					   telnet.disconnect()
					   Assert.Equal("rent" & vbCrLf, New IO.StreamReader(server.GetStream()).ReadToEnd())
				   End Using
				   Dim until As Date = Date.Now.AddSeconds(0.5)
				   waitFor(Function() Date.Now > until)
				   Assert.Equal({"connected", "error", "connected"}, events)
			   End Sub)
		listener.Stop()
	End Sub

End Class

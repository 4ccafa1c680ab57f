Namespace Global.Telnet

	''' <summary>
	''' A telnet client for the form: one connection at a time, read on a background thread,
	''' with every event raised on the thread that created the object and one at a time.
	''' </summary>
	Public Class Telnet

		Public Event dataReceived(ByRef inputString As String)
		Public Event connectEvent()
		Public Event errorOccurred(ByRef errorMessage As String)

		Private Const IAC As Byte = 255
		Private Const SE As Byte = 240
		Private Const SB As Byte = 250
		Private Const WILL As Byte = 251

		Private ReadOnly latin1 As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)
		Private ReadOnly context As SynchronizationContext = SynchronizationContext.Current
		Private ReadOnly pending As New Queue(Of Action)
		Private client As TcpClient
		Private raising As Boolean = False

		''' <summary>
		''' Connects and reads on a background thread, so the form stays responsive while the
		''' host is looked up and the connection is made.
		''' </summary>
		Public Sub connect(ByVal host As String, ByVal port As Integer)
			Dim connection As New TcpClient
			client = connection
			Dim reader As New Thread(Sub() readFrom(connection, host, port))
			reader.IsBackground = True
			reader.Start()
		End Sub

		''' <summary>
		''' Writes at once, in order; a write that fails is reported as errorOccurred.
		''' </summary>
		Public Sub sendData(ByVal data As String)
			Try
				Dim bytes As Byte() = latin1.GetBytes(data)
				client.GetStream().Write(bytes, 0, bytes.Length)
			Catch ex As Exception
				post(client, Sub() RaiseEvent errorOccurred(ex.Message))
			End Try
		End Sub

		''' <summary>
		''' Sends what was written, then the end of the stream; the reading thread closes the
		''' socket once the server has closed its side, so nothing written is lost. Events of
		''' this connection that are still queued are dropped.
		''' </summary>
		Public Sub disconnect()
			Dim connection As TcpClient = client
			client = Nothing
			Try
				connection.Client.Shutdown(SocketShutdown.Send)
			Catch
				' Already closed, or never connected.
			End Try
		End Sub

		Private Sub readFrom(ByVal connection As TcpClient, ByVal host As String, ByVal port As Integer)
			Try
				connection.Connect(host, port)
			Catch ex As Exception
				post(connection, Sub() RaiseEvent errorOccurred(ex.Message))
				connection.Close()
				Return
			End Try
			post(connection, Sub() RaiseEvent connectEvent())

			Dim data(4095) As Byte
			Dim text As New List(Of Byte)
			' 0: text; 1: after IAC; 2: the option after WILL, WONT, DO or DONT;
			' 3: inside a subnegotiation; 4: after IAC inside a subnegotiation.
			Dim state As Integer = 0
			Try
				Do
					Dim count As Integer = connection.GetStream().Read(data, 0, data.Length)
					If count = 0 Then
						post(connection, Sub() RaiseEvent errorOccurred("The server closed the connection."))
						Exit Do
					End If
					text.Clear()
					For i As Integer = 0 To count - 1
						Dim b As Byte = data(i)
						Select Case state
							Case 0
								If b = IAC Then state = 1 Else text.Add(b)
							Case 1
								If b = IAC Then
									text.Add(b)
									state = 0
								ElseIf b = SB Then
									state = 3
								ElseIf b >= WILL Then
									state = 2
								Else
									state = 0
								End If
							Case 2
								state = 0
							Case 3
								If b = IAC Then state = 4
							Case 4
								state = If(b = SE, 0, 3)
						End Select
					Next
					If text.Count > 0 Then
						Dim received As String = latin1.GetString(text.ToArray())
						post(connection, Sub() RaiseEvent dataReceived(received))
					End If
				Loop
			Catch ex As Exception
				post(connection, Sub() RaiseEvent errorOccurred(ex.Message))
			Finally
				connection.Close()
			End Try
		End Sub

		''' <summary>
		''' Queues an event of the given connection for the creating thread. It is raised only
		''' while that connection is still the current one.
		''' </summary>
		Private Sub post(ByVal connection As TcpClient, ByVal raise As Action)
			SyncLock pending
				pending.Enqueue(Sub()
									If client Is connection Then raise()
								End Sub)
			End SyncLock
			context.Post(AddressOf raisePending, Nothing)
		End Sub

		''' <summary>
		''' Raises the queued events in order. A handler's message box runs a message loop that
		''' may call this again; that call returns at once and the events wait until the handler
		''' has returned.
		''' </summary>
		Private Sub raisePending(ByVal state As Object)
			If raising Then Return
			raising = True
			Try
				Do
					Dim nextEvent As Action
					SyncLock pending
						If pending.Count = 0 Then Exit Do
						nextEvent = pending.Dequeue()
					End SyncLock
					nextEvent()
				Loop
			Finally
				raising = False
			End Try
		End Sub

	End Class

End Namespace

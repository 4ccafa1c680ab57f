' All forms share one UI thread and one port; tests must not run side by side.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test against the real form, created as the program creates it and shown. As in the
''' program, all forms live on one thread, where creating the first installs Windows Forms'
''' SynchronizationContext: under Mono that context posts to the thread it was first made on.
''' </summary>
Friend Module FormHarness

	Private ReadOnly work As New BlockingCollection(Of Action)
	Private ReadOnly uiThread As Thread = startUiThread()

	Private Function startUiThread() As Thread
		Dim thread As New Thread(Sub()
									 For Each item As Action In work.GetConsumingEnumerable()
										 item()
									 Next
								 End Sub)
		thread.IsBackground = True
		thread.SetApartmentState(ApartmentState.STA)
		thread.Start()
		Return thread
	End Function

	Friend Sub onForm(ByVal test As Action(Of frmCharacterGenerator))
		Dim failure As ExceptionDispatchInfo = Nothing
		Using done As New ManualResetEventSlim
			work.Add(Sub()
						 Try
							 Using form As New frmCharacterGenerator
								 form.Show()
								 Application.DoEvents()
								 test(form)
							 End Using
						 Catch ex As Exception
							 failure = ExceptionDispatchInfo.Capture(ex)
						 Finally
							 done.Set()
						 End Try
					 End Sub)
			done.Wait()
		End Using
		If failure IsNot Nothing Then failure.Throw()
	End Sub

	''' <summary>
	''' Lets the form's thread handle its messages until the condition holds.
	''' </summary>
	Friend Sub waitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 20)
		Dim deadline As Date = Date.Now.AddSeconds(seconds)
		Do Until condition()
			If Date.Now > deadline Then Throw New TimeoutException("The form did not get there in time.")
			Application.DoEvents()
			Thread.Sleep(10)
		Loop
	End Sub

	Friend Sub enter(ByVal form As frmCharacterGenerator, ByVal name As String, ByVal password As String, Optional ByVal confirmation As String = Nothing)
		form.txtName.Text = name
		form.txtPassword.Text = password
		form.txtConfirmPassword.Text = If(confirmation, password)
	End Sub

	''' <summary>
	''' Presses the arrows of a stat as a player's mouse does, with the name box focused: each
	''' step posts a left-button press and release to the stat's spin button (the upper half for
	''' up, the lower for down) through Mono's internal XplatUI.PostMessage, and the message loop
	''' handles them.
	''' </summary>
	Friend Sub arrows(ByVal stat As NumericUpDown, ByVal steps As Integer)
		CType(stat.FindForm(), frmCharacterGenerator).txtName.Focus()
		Application.DoEvents()
		Dim spinButton As Control = stat.Controls.Cast(Of Control)().Single(Function(c) TypeOf c IsNot TextBox)
		Dim postMessage As Reflection.MethodInfo = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI") _
			.GetMethods(Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public) _
			.Single(Function(m) m.Name = "PostMessage" AndAlso m.GetParameters().Length = 4)
		Dim msgType As Type = postMessage.GetParameters()(1).ParameterType
		Dim y As Integer = If(steps > 0, spinButton.Height \ 4, spinButton.Height * 3 \ 4)
		Dim point As New IntPtr(y << 16 Or spinButton.Width \ 2)
		For i As Integer = 1 To Math.Abs(steps)
			postMessage.Invoke(Nothing, {spinButton.Handle, [Enum].ToObject(msgType, &H201), New IntPtr(1), point})
			postMessage.Invoke(Nothing, {spinButton.Handle, [Enum].ToObject(msgType, &H202), IntPtr.Zero, point})
			Application.DoEvents()
		Next
	End Sub

	Friend Function limits(ByVal form As frmCharacterGenerator) As String()
		Return {form.lblMaxStrength.Text, form.lblMaxIntelligence.Text, form.lblMaxWisdom.Text,
			form.lblMaxDexterity.Text, form.lblMaxConstitution.Text, form.lblMaxCharisma.Text}
	End Function

	Friend Function stats(ByVal form As frmCharacterGenerator) As Decimal()
		Return {form.txtStrength.Value, form.txtIntelligence.Value, form.txtWisdom.Value,
			form.txtDexterity.Value, form.txtConstitution.Value, form.txtCharisma.Value}
	End Function

	Friend Function transMax(ByVal form As frmCharacterGenerator) As String()
		Return {form.lblTransMaxStrength.Text, form.lblTransMaxIntelligence.Text, form.lblTransMaxWisdom.Text,
			form.lblTransMaxDexterity.Text, form.lblTransMaxConstitution.Text, form.lblTransMaxCharisma.Text}
	End Function

End Module

''' <summary>
''' Closes each message box as soon as it opens on the form's thread and keeps its title and
''' text, "title: text". Mono's message box keeps its text in the field msgbox_text.
''' </summary>
Friend Class MessageBoxes
	Implements IDisposable

	Friend ReadOnly shown As New List(Of String)
	Private WithEvents timer As New System.Windows.Forms.Timer With {.Interval = 20, .Enabled = True}

	Private Sub closeOpenBoxes(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
		For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f IsNot frmCharacterGenerator).ToList()
			Dim text As Object = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)
			shown.Add(box.Text & ": " & text.ToString())
			box.Close()
		Next
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		timer.Dispose()
	End Sub

End Class

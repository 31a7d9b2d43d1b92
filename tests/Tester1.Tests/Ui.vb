''' <summary>
''' Drives Form1 as a user does: starts it in a folder of its own, pumps its message loop,
''' presses toolbar buttons and answers the modal windows it opens.
''' </summary>
Module Ui
	Private replies As Timer

	''' <summary>
	''' Starts Form1 with the current folder set to dir, a new empty folder by default. A window
	''' that asks is closed unless the test answers it.
	''' </summary>
	Function Start(Optional ByVal dir As String = Nothing) As Tester1.Form1
		If dir Is Nothing Then dir = NewFolder()
		Environment.CurrentDirectory = dir
		Answer(Sub(d) d.Close())
		Dim f As New Tester1.Form1
		f.Show()
		Pump(50)
		Return f
	End Function

	Function NewFolder() As String
		Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "Tester1." & Guid.NewGuid().ToString("N"))
		IO.Directory.CreateDirectory(dir)
		Return dir
	End Function

	Sub Pump(ByVal ms As Integer)
		Dim stopAt As Date = Now.AddMilliseconds(ms)
		Do While Now < stopAt
			Application.DoEvents()
			Threading.Thread.Sleep(5)
		Loop
	End Sub

	Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
		Dim stopAt As Date = Now.AddMilliseconds(ms)
		Do Until done() OrElse Now > stopAt
			Application.DoEvents()
			Threading.Thread.Sleep(5)
		Loop
		Return done()
	End Function

	Sub Press(ByVal f As Tester1.Form1, ByVal text As String)
		For Each b As ToolBarButton In f.ToolBar1.Buttons
			If b.Text.Replace("&", "") = text Then
				GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.ToolBar1, New Object() {New ToolBarButtonClickEventArgs(b)})
			End If
		Next
	End Sub

	''' <summary>The port Form1 drives.</summary>
	Function Port(ByVal f As Tester1.Form1) As DBComm.RS232
		Return CType(GetType(Tester1.Form1).GetProperty("_rs232", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f, Nothing), DBComm.RS232)
	End Function

	''' <summary>Each modal window that opens from now on is handed to reply.</summary>
	Sub Answer(ByVal reply As Action(Of Form))
		If replies IsNot Nothing Then replies.Dispose()
		replies = New Timer With {.Interval = 50}
		AddHandler replies.Tick, Sub()
									 For Each d As Form In Application.OpenForms.Cast(Of Form).ToArray()
										 If d.Modal And d.Visible Then reply(d)
									 Next
								 End Sub
		replies.Start()
	End Sub

	''' <summary>Types a file name into a file dialog and presses its Save or Open button.</summary>
	Sub ChooseFile(ByVal dialog As Form, ByVal path As String)
		dialog.ActiveControl.Text = path
		CType(dialog.AcceptButton, Button).PerformClick()
	End Sub

	Sub AssertDefaults(ByVal f As Tester1.Form1)
		Assert.Equal({"COM1", "1200", "8", "None", "Custom", "0.5"}, {f.ComboBox1.Text, f.ComboBox2.Text, f.ComboBox3.Text, f.ComboBox4.Text, f.ComboBox6.Text, f.ComboBox7.Text})
	End Sub

	''' <summary>The text of the newest window with this title, which is then closed.</summary>
	Function Shown(ByVal title As String) As String
		Dim w As Form = Application.OpenForms.Cast(Of Form).Last(Function(o) o.Text = title)
		Dim text As String = w.Controls(0).Text
		w.Close()
		Return text
	End Function
End Module

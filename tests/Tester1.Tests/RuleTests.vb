''' <summary>
''' The rules the jobs rest on: the stream conversions, the settings file and the formats.
''' </summary>
Public Class RuleTests

	<Fact>
	Public Sub ConversionsNameEveryControlCodeBothWays()
		Dim f As New Tester1.Form1
		Dim names() As String = Split("NUL SOH STX ETX EOT ENQ ACK BEL BS HT LF VT FF CR SO SI DLE DC1 DC2 DC3 DC4 NAK SYN ETB CAN EM SUB ESC FS GS RS US DEL")
		For code As Integer = 0 To 32
			Dim c As String = ChrW(If(code = 32, 127, code))
			Assert.Equal(c, f.convert_from_ASCII("<" & names(code) & ">"))
			Assert.Equal("<" & names(code) & ">", f.convert_to_ASCII(c))
		Next
		Assert.Equal("A<TAB>B" & vbLf & "<<" & vbCr & "x<y>z<CR", f.convert_from_ASCII("A<TAB>B<LF><<<CR>x<y>z<CR"))
		Assert.Equal("A<TAB>B<LF>", f.convert_to_ASCII("A<TAB>B" & vbLf))
		Assert.Equal("2 123 65 127", f.convert_to_Dec(Chr(2) & "{A" & ChrW(127)))
		Assert.Equal("", f.convert_to_Dec(""))
		f.Dispose()
	End Sub

	<Fact>
	Public Sub ShortOrOutOfRangeSettingsFileGivesDefaults()
		For Each saved As String In {"2" & vbCrLf & "5" & vbCrLf, "2" & vbCrLf & "99" & vbCrLf & "0" & vbCrLf & "1" & vbCrLf & "1" & vbCrLf & "3" & vbCrLf}
			Dim folder As String = NewFolder()
			IO.File.WriteAllText(IO.Path.Combine(folder, "ComSettings.ini"), saved)
			Dim f = Start(folder)
			AssertDefaults(f)
			f.Close()
		Next
	End Sub

	<Fact>
	Public Sub FormatFillsOnlyAnEmptyStreamButTimeRewritesItEachTick()
		Dim f = Start()
		f.ComboBox6.SelectedIndex = 1
		f.ComboBox7.SelectedIndex = 0
		f.TextBox1.Text = "X<CR>"
		Press(f, "Connect")
		Press(f, "TX")
		Assert.True(WaitFor(Function() f.TextBox2.Text <> ""))
		Assert.Equal("X<CR>", f.TextBox2.Text)
		Press(f, "Clear")
		Assert.True(WaitFor(Function() f.TextBox2.Text <> ""))
		Assert.Equal(Chr(2) & "{zX123456000000<CR>", f.TextBox1.Text)
		Assert.Equal("<STX>{zX123456000000<CR>", f.TextBox2.Text)
		Assert.Equal("2 123 122 88 49 50 51 52 53 54 48 48 48 48 48 48 13", f.textbox3.Text)
		Press(f, "Disconnect")
		f.ComboBox6.SelectedIndex = 2
		Press(f, "Connect")
		Press(f, "TX")
		Dim first As String = f.TextBox1.Text
		Assert.True(WaitFor(Function() f.TextBox1.Text <> first))
		Assert.EndsWith("<CR>", f.TextBox1.Text)
		Assert.InRange(Now - CDate(f.TextBox1.Text.Replace("<CR>", "")), TimeSpan.Zero, TimeSpan.FromSeconds(2))
		f.Close()
	End Sub

End Class

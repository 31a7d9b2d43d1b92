''' <summary>
''' A serial-port test console. The user picks a port and line settings and connects with MenuItem2;
''' MenuItem4 then starts a timer that repeatedly sends the text in TextBox1, with bracketed
''' control-code names turned into the real characters. Every receive event appends incoming data to
''' TextBox6 and redraws it as named-code and decimal views. Combo box indexes are read from
''' ComSettings.ini at load and written back on exit, one per line in a fixed order. Autolearn steps
''' through baud, data-bit and parity indexes via reset_port, scores each one by its receive events,
''' and restores the best.
''' </summary>
Public Class Form1

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
	End Sub

	''' <summary>
	''' Serial component whose OnComm event drives all receiving; the same instance probes ports at
	''' load, so its CommPort changes during that probe.
	''' </summary>
	Private WithEvents _rs232 As DBComm.RS232
	''' <summary>
	''' _port, _data, _baud and _parity are filled by initialize_port from the combo boxes just
	''' before they are copied to _rs232.
	''' </summary>
	Dim _port As Integer
	Dim _data As DBComm.RS232.DataSizes
	Dim _baud As DBComm.RS232.BaudRates
	Dim _parity As DBComm.RS232.Parities
	''' <summary>
	''' Outgoing characters after control-code names are resolved; rebuilt on each tick and emptied
	''' by MenuItem5.
	''' </summary>
	Dim DataStream As String
	''' <summary>
	''' Event code of the most recent OnComm, used only by autolearn, where code 2 counts as a good
	''' event.
	''' </summary>
	Dim last_event As Integer
	''' <summary>
	''' Autolearn scoring: auto_count counts events for the settings under test, up to 10, and
	''' good_count counts those among them with code 2.
	''' </summary>
	Dim auto_count, good_count As Integer
	''' <summary>
	''' Combo box indexes of the best autolearn settings so far, seeded with the user's settings so
	''' those are restored if no combination scores higher.
	''' </summary>
	Dim box1, box2, box3 As Integer
	''' <summary>
	''' Next baud, data-bit and parity indexes that reset_port will apply during autolearn.
	''' </summary>
	Dim baud_counter As Integer
	Dim DB_counter As Integer
	Dim parity_counter As Integer
	''' <summary>
	''' best_counter is the highest good_count seen in any 10-event window.
	''' </summary>
	Dim best_counter, current_counter As Integer
	''' <summary>
	''' True while autolearn runs; OnComm scores events only then.
	''' </summary>
	Dim autolearn As Boolean = False
	''' <summary>
	''' Comm(i) is True when COM(i + 1) opened at start.
	''' </summary>
	Dim Comm(7) As Boolean
	''' <summary>
	''' The names of control codes 0 to 31, then 127, as written between angle brackets.
	''' </summary>
	Dim ControlNames() As String = {"NUL", "SOH", "STX", "ETX", "EOT", "ENQ", "ACK", "BEL", "BS", "HT", "LF", "VT", "FF", "CR", "SO", "SI", _
		"DLE", "DC1", "DC2", "DC3", "DC4", "NAK", "SYN", "ETB", "CAN", "EM", "SUB", "ESC", "FS", "GS", "RS", "US", "DEL"}

	Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Text = "Valvinor Data Stream Viewer"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen

		_rs232 = New DBComm.RS232

		'   Let’s initialize the Comm array and the combo box. 
		Dim i As Integer
		' Probing opens and closes each of COM1 to COM8 once, so a port another program holds is
		' left out of the list.
		For i = 0 To 7
			Comm(i) = IsPortAvailable(i + 1)
		Next

		ComboBox1.Items.Clear()
		For i = 0 To 7
			If Comm(i) = True Then
				ComboBox1.Items.Add("COM" & CStr(i + 1))
			End If
		Next

		Try
			' The file holds six combo box indexes, one per line, in the order written by
			' Form1_Closing and MenuItem7.
			FileOpen(1, "ComSettings.ini", OpenMode.Input)
			ComboBox1.SelectedIndex = CInt(LineInput(1))
			ComboBox2.SelectedIndex = CInt(LineInput(1))
			ComboBox3.SelectedIndex = CInt(LineInput(1))
			ComboBox4.SelectedIndex = CInt(LineInput(1))
			ComboBox6.SelectedIndex = CInt(LineInput(1))
			ComboBox7.SelectedIndex = CInt(LineInput(1))
		Catch ex As Exception
			' Any failure, such as a missing file, a short file or an index out of range, resets
			' all six, the port only when one is listed. Indexes 2, 1, 2, 0, 1 give 1200 baud,
			' 8 data bits, no parity, Custom and 0.5 s.
			If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
			ComboBox2.SelectedIndex = 2
			ComboBox3.SelectedIndex = 1
			ComboBox4.SelectedIndex = 2
			ComboBox6.SelectedIndex = 0
			ComboBox7.SelectedIndex = 1
		Finally
			FileClose(1)
		End Try

		ComboBox1.Focus()
	End Sub

	'   Check the availability of the port.
	Private Function IsPortAvailable(ByVal port As Integer) As Boolean
		' Success means the port could be opened right now; it is closed again at once so later
		' code can open it with its own settings.
		Try
			_rs232.CommPort = port
			_rs232.PortOpen = True
			_rs232.PortOpen = False
			Return True
		Catch
			Return False
		End Try
	End Function

	Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
		' Toolbar positions map to menu handlers: 0 connects, 1 disconnects, 3 starts sending, 5
		' clears, and any other button saves settings and closes the form.
		Select Case ToolBar1.Buttons.IndexOf(e.Button)
			Case 0 : Call MenuItem2_Click(MenuItem2, New System.EventArgs())
			Case 1 : Call MenuItem3_Click(MenuItem3, New System.EventArgs())
			Case 3 : Call MenuItem4_Click(MenuItem4, New System.EventArgs())
			Case 5 : Call MenuItem5_Click(MenuItem5, New System.EventArgs())
			Case Else : Call MenuItem7_Click(MenuItem7, New System.EventArgs())
		End Select

	End Sub

	Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
		' No port is listed, or another program has taken it since start.
		If ComboBox1.Text = "" OrElse Not IsPortAvailable(CInt(Mid(ComboBox1.Text, 4))) Then
			MessageBox.Show("Unable to open comm port")
			Exit Sub
		End If
		MenuItem12.Enabled = True ' Enable the Autolearn option
		sbr.Panels(0).Text = ComboBox1.Text
		sbr.Panels(1).Text = ComboBox2.Text & " - " & ComboBox3.Text & " - " & ComboBox4.Text
		Call initialize_port()
		Try
			' ComboBox7 holds seconds, so "0.5" becomes 500 ms; text that does not convert falls
			' back to 500.
			Timer1.Interval = CInt(CDbl(ComboBox7.Text) * 1000)
		Catch
			Timer1.Interval = 500
		End Try

		' Seeds the outgoing text so the first send has something: modes 0 and 1 fill only an
		' empty box, while mode 2 replaces it with the current time.
		Select Case (ComboBox6.SelectedIndex())
			Case 0
				If TextBox1.Text = "" Then TextBox1.Text = "123456<CR>"
			Case 1
				If TextBox1.Text = "" Then TextBox1.Text = Chr(2) & "{zX" & "123456000000" & "<CR>"
			Case 2
				TextBox1.Text = CStr(Now) & "<CR>"
		End Select

		' Buffer and threshold settings are applied while the port is still closed, just before
		' PortOpen.
		_rs232.InBufferSize = 4096 '   Input Buffer Size = 4096
		_rs232.InputLength = 0 '   Without any threshold.
		_rs232.ReceiveThreshold = 1 '   Input buffer threshold = 1.

		_rs232.PortOpen = True

		' Menus, toolbar and setting boxes switch to the connected state; MenuItem3 reverses each
		' change, and Form1_Closing uses MenuItem3.Enabled to tell whether a connection is open.
		MenuItem2.Enabled = False
		MenuItem3.Enabled = True
		MenuItem4.Enabled = True

		ToolBar1.Buttons(0).Enabled = False
		ToolBar1.Buttons(1).Enabled = True
		ToolBar1.Buttons(3).Enabled = True

		TextBox2.Enabled = True
		ComboBox1.Enabled = False
		ComboBox2.Enabled = False
		ComboBox3.Enabled = False
		ComboBox4.Enabled = False
		ComboBox6.Enabled = False
		ComboBox7.Enabled = False

	End Sub

	Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
		MenuItem12.Enabled = False ' Disable the Autolearn option while not connected to the port
		' Clearing the flag stops a running autolearn, since OnComm only scores and steps settings
		' while it is set.
		autolearn = False

		' The timer stops before the port closes; otherwise a tick could try to write to the
		' closed port and show the write error.
		Timer1.Enabled = False

		_rs232.PortOpen = False ' Close the CommPort.

		MenuItem2.Enabled = True
		MenuItem3.Enabled = False
		MenuItem4.Enabled = False

		ToolBar1.Buttons(3).Enabled = False
		ToolBar1.Buttons(0).Enabled = True
		ToolBar1.Buttons(1).Enabled = False

		ComboBox1.Enabled = True
		ComboBox2.Enabled = True
		ComboBox3.Enabled = True
		ComboBox4.Enabled = True
		ComboBox6.Enabled = True
		ComboBox7.Enabled = True

	End Sub

	Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
		Timer1.Enabled = True
	End Sub

	Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' MenuItem3 is enabled only while connected, so the port is closed before the settings are
		' saved.
		If MenuItem3.Enabled = True Then
			Call MenuItem3_Click(MenuItem3, New System.EventArgs())
		End If
		Try
			' Same six-line layout that Form1_Load reads back; write errors are ignored so closing
			' always goes ahead.
			FileOpen(1, "ComSettings.ini", OpenMode.Output)
			PrintLine(1, CStr(ComboBox1.SelectedIndex))
			PrintLine(1, CStr(ComboBox2.SelectedIndex))
			PrintLine(1, CStr(ComboBox3.SelectedIndex))
			PrintLine(1, CStr(ComboBox4.SelectedIndex))
			PrintLine(1, CStr(ComboBox6.SelectedIndex))
			PrintLine(1, CStr(ComboBox7.SelectedIndex))
		Catch ex As Exception
		Finally
			FileClose(1)
		End Try
	End Sub

	Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
		' The next tick rebuilds DataStream from TextBox1, which the selected mode refills if it
		' is empty.
		TextBox1.Text = ""
		TextBox2.Text = ""
		textbox3.Text = ""
		TextBox4.Text = ""
		TextBox5.Text = ""
		TextBox6.Text = ""
		DataStream = ""
	End Sub

	Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
		Try
			' Settings are saved here and again by Form1_Closing, which Me.Close raises.
			FileOpen(1, "ComSettings.ini", OpenMode.Output)
			PrintLine(1, CStr(ComboBox1.SelectedIndex))
			PrintLine(1, CStr(ComboBox2.SelectedIndex))
			PrintLine(1, CStr(ComboBox3.SelectedIndex))
			PrintLine(1, CStr(ComboBox4.SelectedIndex))
			PrintLine(1, CStr(ComboBox6.SelectedIndex))
			PrintLine(1, CStr(ComboBox7.SelectedIndex))
		Catch ex As Exception

		Finally
			FileClose(1)
		End Try

		Me.Close()

	End Sub

	Private Sub WriteMessage(ByVal message As String)
		' Appends rather than replaces; moving the caret to the end keeps the latest data in view.
		TextBox6.Text += message
		TextBox6.SelectionStart = TextBox6.Text.Length
	End Sub

	Private Sub _rs232_OnComm(ByVal sender As Object, ByVal e As DBComm.CommEventArgs) Handles _rs232.OnComm
		last_event = e.Event
		If autolearn = True Then
			auto_count += 1
			If last_event = 2 Then
				good_count += 1
			End If
			' After 10 events the window is scored: a strictly higher good count records the combo
			' indexes now in use, which are the ones under test, then reset_port moves to the next
			' combination.
			If (auto_count = 10) Then
				If good_count > best_counter Then
					best_counter = good_count
					box1 = ComboBox2.SelectedIndex
					box2 = ComboBox3.SelectedIndex
					box3 = ComboBox4.SelectedIndex
				End If
				good_count = 0
				auto_count = 0
				Call reset_port()
			End If
		End If

		' Is there anything in the Input buffer?
		If _rs232.InBufferCount > 0 Then
			' Input is read until the buffer reports empty, so data arriving during the loop is
			' taken too.
			Do
				' Write the data to the screen.
				WriteMessage(_rs232.Input())
			Loop Until _rs232.InBufferCount = 0
		End If

		' update ASCII and DEC from the input from serial port
		TextBox5.Text = convert_to_ASCII(TextBox6.Text)
		' Both views are rebuilt from the whole of TextBox6 on every event, not just from the new
		' part.
		TextBox4.Text = convert_to_Dec(TextBox6.Text)

	End Sub

	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		' Same seeding as on connect; Case Else also covers no selection (index -1) and acts like
		' mode 0.
		Select Case (ComboBox6.SelectedIndex())
			Case 0
				If TextBox1.Text = "" Then TextBox1.Text = "123456<CR>"
			Case 1
				If TextBox1.Text = "" Then TextBox1.Text = Chr(2) & "{zX" & "123456000000" & "<CR>"
			Case 2
				TextBox1.Text = CStr(Now) & "<CR>"
			Case Else
				If TextBox1.Text = "" Then TextBox1.Text = "123456<CR>"
		End Select

		' For example, "<STX>AB<CR>" gives four characters with codes 2, 65, 66 and 13.
		DataStream = convert_from_ASCII(TextBox1.Text)
		TextBox2.Text = convert_to_ASCII(DataStream)
		textbox3.Text = convert_to_Dec(DataStream)

		Try
			' Encoding.ASCII turns any character above 127 into "?" before sending; an empty
			' stream sends nothing.
			If DataStream <> "" Then _rs232.Output(System.Text.Encoding.ASCII.GetBytes(DataStream))


		Catch ex As Exception
			' Sending stops, so a port that keeps failing shows one message, not one a tick.
			Timer1.Enabled = False
			MessageBox.Show("Unable to write to comm port")
			Exit Sub
		End Try


	End Sub

	Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click

		Dim otext As String
		Dim oLine As String
		' Builds a separate, non-modal viewer window around a multiline text box.
		Dim oTextBox As New TextBox
		Dim oForm As New Form
		oForm.Size = New System.Drawing.Size(415, 350)
		oTextBox.Size = New System.Drawing.Size(410, 320)
		oTextBox.Multiline = True
		' The box resizes with the window.
		oTextBox.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
		oTextBox.ScrollBars = ScrollBars.None
		Try
			' The table is read from the current directory; on failure the box opens empty.
			FileOpen(1, CurDir() & "\ASCIITable.mtxt", OpenMode.Input)
			Do Until EOF(1)
				oLine = LineInput(1)
				otext += oLine + vbCrLf
			Loop

		Catch ex As Exception
			MsgBox("Error opening file ASCIITable.mtxt" & CurDir)
		Finally
			FileClose(1)
		End Try
		oTextBox.Text = otext
		oTextBox.Select(0, 0)
		oForm.Text = "ASCII Table"
		oForm.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		oForm.Controls.Add(oTextBox)
		oForm.Show()
	End Sub

#Region " Save Load "
	Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
		Dim oDataToPrint As String
		SaveFileDialog1.Filter = "Text File (*.TXT)|*.TXT"
		SaveFileDialog1.FileName = "Saved Stream"
		' A cancelled dialog clears the name so the Return below skips writing.
		If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then SaveFileDialog1.FileName = ""

		If SaveFileDialog1.FileName = "" Then Return

		Try
			FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)
			' The report is stamped with the date and time, then holds all six views in order:
			' sent text and its named-code and decimal forms, then received text and its two
			' forms.
			oDataToPrint = DateString & vbCrLf & TimeString _
			& vbCrLf & vbCrLf & "Output Stream " & vbCrLf & TextBox1.Text _
			& vbCrLf & vbCrLf & "Output ASCII Stream" & vbCrLf & TextBox2.Text _
			& vbCrLf & vbCrLf & "Output Decimal Stream" & vbCrLf & textbox3.Text _
			& vbCrLf & vbCrLf & "Input Stream" & vbCrLf & TextBox6.Text _
			& vbCrLf & vbCrLf & "Input ASCII Stream" & vbCrLf & TextBox5.Text _
			& vbCrLf & vbCrLf & "Input Decimal Stream" & vbCrLf & TextBox4.Text

			PrintLine(1, oDataToPrint)
		Catch ex As Exception
			MsgBox("Error saving file")
		Finally
			FileClose(1)
		End Try
	End Sub

	Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
		Dim otext As String
		Dim oLine As String
		Dim oTextBox As New TextBox
		Dim oForm As New Form

		oForm.Size = New System.Drawing.Size(455, 480)
		oTextBox.Size = New System.Drawing.Size(450, 450)
		oTextBox.Multiline = True
		oTextBox.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
		oTextBox.ScrollBars = ScrollBars.Both

		OpenFileDialog1.Filter = "Text File (*.TXT)|*.TXT"
		OpenFileDialog1.FileName = "Saved Stream"
		If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then OpenFileDialog1.FileName = ""

		' The chosen file is only shown in a separate window; nothing is loaded back into the
		' form.
		If OpenFileDialog1.FileName <> "" Then
			Try
				FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input)
				Do Until EOF(1)
					oLine = LineInput(1)
					otext += oLine + vbCrLf
				Loop

			Catch ex As Exception
				MsgBox("Error opening file ")
			Finally
				FileClose(1)
			End Try
		End If

		oTextBox.Text = otext
		oTextBox.Select(0, 0)
		oForm.Text = "ASCII Table"
		oForm.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		oForm.Controls.Add(oTextBox)
		oForm.Show()

	End Sub
#End Region

	Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
		' The sweep starts at baud index 6 with data-bit and parity indexes 0, and box1 to box3
		' start as the user's settings.
		MenuItem12.Enabled = False
		autolearn = True ' Set the flag; disable the Autolearn menu while in progress 
		auto_count = 0
		good_count = 0
		baud_counter = 6
		DB_counter = 0
		parity_counter = 0
		best_counter = 0
		current_counter = 0
		box1 = ComboBox2.SelectedIndex
		box2 = ComboBox3.SelectedIndex
		box3 = ComboBox4.SelectedIndex
		' Applies the first combination; OnComm then calls reset_port after every 10 events.
		reset_port()
	End Sub

	''' <summary>
	''' One autolearn step: closes the port, applies the counter indexes, reopens, then advances
	''' parity fastest, then data bits, then baud downward. Open and close failures are ignored so
	''' the sweep keeps going.
	''' </summary>
	Function reset_port() As Boolean
		Try
			_rs232.PortOpen = False
		Catch ex As Exception
		End Try

		ComboBox2.SelectedIndex = baud_counter
		ComboBox3.SelectedIndex = DB_counter
		ComboBox4.SelectedIndex = parity_counter
		Call initialize_port()
		Try
			_rs232.PortOpen = True '   open the Com port
		Catch ex As Exception

		End Try

		' Combinations run (6,0,0), (6,0,1), (6,0,2), (6,1,0), (6,1,1), (6,1,2), then (5,0,0) and
		' so on, as baud, data-bit and parity indexes.
		parity_counter += 1
		If parity_counter > 2 Then
			parity_counter = 0
			DB_counter += 1
			If DB_counter > 1 Then
				DB_counter = 0
				baud_counter = baud_counter - 1
				' Once the baud index would drop below 1 the sweep ends: the best indexes are
				' applied, the port is reopened, the result is shown and the receive views are
				' cleared.
				If baud_counter < 1 Then
					ComboBox2.SelectedIndex = box1
					ComboBox3.SelectedIndex = box2
					ComboBox4.SelectedIndex = box3
					Call initialize_port()
					autolearn = False
					MenuItem12.Enabled = True

					Try
						_rs232.PortOpen = False
						_rs232.PortOpen = True '   open the Com port
					Catch ex As Exception

					End Try

					MessageBox.Show("baud = " & ComboBox2.SelectedItem & _
						"     databits = " & ComboBox3.SelectedItem & _
						"     parity = " & ComboBox4.SelectedItem)
					TextBox4.Text = ""
					TextBox5.Text = ""
					TextBox6.Text = ""
				End If

			End If
		End If
		Return True
	End Function

	''' <summary>
	''' Turns each control code written as its name, e.g. <CR>, into that character. Anything
	''' else, a "<" that starts no name included, stays as typed.
	''' </summary>
	Function convert_from_ASCII(ByVal text As String) As String
		Dim result As New System.Text.StringBuilder
		Dim i, j, code As Integer
		i = 0
		Do While i < text.Length
			j = text.IndexOf(">", i)
			code = -1
			' A name counts only when it sits between "<" and the next ">" and matches
			' ControlNames exactly, case included; "<cr>" or "<X>" stay literal, one character per
			' step.
			If text.Chars(i) = "<" And j > i Then code = Array.IndexOf(ControlNames, text.Substring(i + 1, j - i - 1))
			If code < 0 Then
				result.Append(text.Chars(i))
				i += 1
			Else
				' Index 32 is DEL, whose code is 127, not 32.
				If code = 32 Then code = 127
				result.Append(ChrW(code))
				' Skips past the closing ">"; for example, "<CR>" at 0 appends code 13 and moves i
				' to 4.
				i = j + 1
			End If
		Loop
		Return result.ToString()
	End Function

	''' <summary>
	''' Shows each control code as its name between angle brackets, e.g. <CR>.
	''' </summary>
	Function convert_to_ASCII(ByVal data As String) As String
		Dim result As New System.Text.StringBuilder
		Dim c As Char
		For Each c In data
			' Codes 0 to 31 index ControlNames directly, so code 13 gives "<CR>", the form
			' convert_from_ASCII reads back.
			If AscW(c) < 32 Then
				result.Append("<" & ControlNames(AscW(c)) & ">")
			ElseIf AscW(c) = 127 Then
				result.Append("<DEL>")
			Else
				result.Append(c)
			End If
		Next
		Return result.ToString()
	End Function

	''' <summary>
	''' Each character's code in decimal, separated by single spaces.
	''' </summary>
	Function convert_to_Dec(ByVal data As String) As String
		' For empty input the array has no elements and the result is empty; "AB" gives "65 66".
		Dim codes(data.Length - 1) As String
		Dim i As Integer
		For i = 0 To data.Length - 1
			codes(i) = CStr(AscW(data.Chars(i)))
		Next
		Return String.Join(" ", codes)
	End Function

	Function initialize_port() As Boolean
		' Takes everything after "COM", so "COM3" gives port 3.
		_port = CInt(Mid(ComboBox1.Text, 4)) ' retrieve port number from ComboBox1
		' First, initialize the appropriate values of _baud, _data, and _parity,
		' then apply them to _rs232.

		_baud = ComboBox2.SelectedItem
		_data = ComboBox3.SelectedItem

		' Parity index 0 gives Even, 1 Odd and 2 None; any other index, including -1, gives Mark.
		Select Case ComboBox4.SelectedIndex
			Case 0 : _parity = DBComm.RS232.Parities.Even
			Case 1 : _parity = DBComm.RS232.Parities.Odd
			Case 2 : _parity = DBComm.RS232.Parities.None
			Case Else : _parity = DBComm.RS232.Parities.Mark
		End Select
		_rs232.CommPort = _port
		_rs232.BaudRate = _baud
		_rs232.DataSize = _data
		_rs232.Parity = _parity
		' Stop bits are fixed at one; the form offers no choice.
		_rs232.StopBit = DBComm.RS232.StopBits.One

		Return True
	End Function

	''' <summary>
	''' Same viewer as MenuItem8, showing helpfile.mtxt from the current directory.
	''' </summary>
	Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
		Dim otext As String
		Dim oLine As String
		Dim oTextBox As New TextBox
		Dim oForm As New Form
		oForm.Size = New System.Drawing.Size(415, 350)
		oTextBox.Size = New System.Drawing.Size(410, 320)
		oTextBox.Multiline = True
		oTextBox.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
		oTextBox.ScrollBars = ScrollBars.None
		Try
			FileOpen(1, CurDir() & "\helpfile.mtxt", OpenMode.Input)
			Do Until EOF(1)
				oLine = LineInput(1)
				otext += oLine + vbCrLf
			Loop

		Catch ex As Exception
			MsgBox("Error opening file helpfile.mtxt " & CurDir)
		Finally
			FileClose(1)
		End Try
		oTextBox.Text = otext
		oTextBox.Select(0, 0)
		oForm.Text = "Help File"
		oForm.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		oForm.Controls.Add(oTextBox)
		oForm.Show()
	End Sub
End Class

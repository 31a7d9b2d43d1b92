' Stand-in for the DBComm serial library and the serial port it drives. Neither can be had here:
' the library is outside code and no machine here has a serial port. Every port that no other
' RS232 holds open opens and acts as if a loopback plug were fitted, so the bytes written come
' back as received data.

Public Class CommEventArgs
	Inherits System.EventArgs

	Private ReadOnly _event As Integer

	Public Sub New(ByVal commEvent As Integer)
		_event = commEvent
	End Sub

	''' <summary>The event code; 2 is data received.</summary>
	Public ReadOnly Property [Event]() As Integer
		Get
			Return _event
		End Get
	End Property
End Class

Public Class RS232

	Public Enum BaudRates
		Baud300 = 300
		Baud600 = 600
		Baud1200 = 1200
		Baud2400 = 2400
		Baud4800 = 4800
		Baud9600 = 9600
		Baud19200 = 19200
		Baud38400 = 38400
		Baud57600 = 57600
	End Enum

	Public Enum DataSizes
		Seven = 7
		Eight = 8
	End Enum

	Public Enum Parities
		Even
		Odd
		None
		Mark
	End Enum

	Public Enum StopBits
		One = 1
	End Enum

	Private Const DataReceived As Integer = 2

	Public Event OnComm(ByVal sender As Object, ByVal e As CommEventArgs)

	Public Property CommPort As Integer
	Public Property BaudRate As BaudRates
	Public Property DataSize As DataSizes
	Public Property Parity As Parities
	Public Property StopBit As StopBits
	Public Property InBufferSize As Integer
	''' <summary>0: Input takes all waiting characters, else at most this many.</summary>
	Public Property InputLength As Integer
	''' <summary>OnComm is raised when at least this many characters wait.</summary>
	Public Property ReceiveThreshold As Integer

	Private _open As Boolean
	Private _openPort As Integer
	Private ReadOnly _waiting As New System.Text.StringBuilder
	''' <summary>The ports held open, as a port is held by one user at a time.</summary>
	Private Shared ReadOnly Held As New System.Collections.Generic.HashSet(Of Integer)

	''' <summary>
	''' True opens port COM(CommPort), which fails while another RS232 holds it; False closes it
	''' and drops what waits.
	''' </summary>
	Public Property PortOpen() As Boolean
		Get
			Return _open
		End Get
		Set(ByVal value As Boolean)
			If value And Not _open Then
				If Not Held.Add(CommPort) Then Throw New System.InvalidOperationException("COM" & CommPort & " is in use")
				_openPort = CommPort
			ElseIf _open And Not value Then
				Held.Remove(_openPort)
			End If
			_open = value
			If Not value Then _waiting.Length = 0
		End Set
	End Property

	Public ReadOnly Property InBufferCount() As Integer
		Get
			Return _waiting.Length
		End Get
	End Property

	''' <summary>Takes the waiting characters, one character per byte with the same code.</summary>
	Public Function Input() As String
		Dim count As Integer = _waiting.Length
		If InputLength > 0 AndAlso InputLength < count Then count = InputLength
		Dim data As String = _waiting.ToString(0, count)
		_waiting.Remove(0, count)
		Return data
	End Function

	''' <summary>The loopback: the bytes join what waits, and OnComm reports data received.</summary>
	Public Sub Output(ByVal data As Byte())
		If Not _open Then Throw New System.InvalidOperationException("COM" & CommPort & " is not open")
		For Each b As Byte In data
			_waiting.Append(ChrW(b))
		Next
		' Raised from the caller, the window's thread, so the handler may write to its controls.
		If _waiting.Length >= ReceiveThreshold AndAlso _waiting.Length > 0 Then
			RaiseEvent OnComm(Me, New CommEventArgs(DataReceived))
		End If
	End Sub

End Class

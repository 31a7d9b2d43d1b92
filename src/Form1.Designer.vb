Partial Class Form1
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer. 
	'Do not modify it using the code editor.
	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
	Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
	Friend WithEvents imlTB As System.Windows.Forms.ImageList
	Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
	Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
	Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
	Friend WithEvents sbr As System.Windows.Forms.StatusBar
	Friend WithEvents sbpComNo As System.Windows.Forms.StatusBarPanel
	Friend WithEvents sbpSettings As System.Windows.Forms.StatusBarPanel
	Friend WithEvents sbpStatus As System.Windows.Forms.StatusBarPanel
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents textbox3 As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
	Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
	Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
	Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
	Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
	Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
	Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
	Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
		Me.MainMenu1 = New System.Windows.Forms.MainMenu
		Me.MenuItem9 = New System.Windows.Forms.MenuItem
		Me.MenuItem10 = New System.Windows.Forms.MenuItem
		Me.MenuItem11 = New System.Windows.Forms.MenuItem
		Me.MenuItem7 = New System.Windows.Forms.MenuItem
		Me.MenuItem1 = New System.Windows.Forms.MenuItem
		Me.MenuItem2 = New System.Windows.Forms.MenuItem
		Me.MenuItem3 = New System.Windows.Forms.MenuItem
		Me.MenuItem4 = New System.Windows.Forms.MenuItem
		Me.MenuItem5 = New System.Windows.Forms.MenuItem
		Me.MenuItem6 = New System.Windows.Forms.MenuItem
		Me.MenuItem12 = New System.Windows.Forms.MenuItem
		Me.MenuItem13 = New System.Windows.Forms.MenuItem
		Me.MenuItem8 = New System.Windows.Forms.MenuItem
		Me.MenuItem14 = New System.Windows.Forms.MenuItem
		Me.ToolBar1 = New System.Windows.Forms.ToolBar
		Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
		Me.imlTB = New System.Windows.Forms.ImageList(Me.components)
		Me.sbr = New System.Windows.Forms.StatusBar
		Me.sbpComNo = New System.Windows.Forms.StatusBarPanel
		Me.sbpSettings = New System.Windows.Forms.StatusBarPanel
		Me.sbpStatus = New System.Windows.Forms.StatusBarPanel
		Me.TextBox1 = New System.Windows.Forms.TextBox
		Me.TextBox2 = New System.Windows.Forms.TextBox
		Me.textbox3 = New System.Windows.Forms.TextBox
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.TextBox4 = New System.Windows.Forms.TextBox
		Me.TextBox5 = New System.Windows.Forms.TextBox
		Me.TextBox6 = New System.Windows.Forms.TextBox
		Me.ComboBox4 = New System.Windows.Forms.ComboBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.ComboBox3 = New System.Windows.Forms.ComboBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.ComboBox2 = New System.Windows.Forms.ComboBox
		Me.Label10 = New System.Windows.Forms.Label
		Me.ComboBox1 = New System.Windows.Forms.ComboBox
		Me.Label11 = New System.Windows.Forms.Label
		Me.ComboBox6 = New System.Windows.Forms.ComboBox
		Me.ComboBox7 = New System.Windows.Forms.ComboBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		CType(Me.sbpComNo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.sbpSettings, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.sbpStatus, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem1, Me.MenuItem12, Me.MenuItem13})
		'
		'MenuItem9
		'
		Me.MenuItem9.Index = 0
		Me.MenuItem9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem10, Me.MenuItem11, Me.MenuItem7})
		Me.MenuItem9.Text = "&File"
		'
		'MenuItem10
		'
		Me.MenuItem10.Index = 0
		Me.MenuItem10.Text = "&Save"
		'
		'MenuItem11
		'
		Me.MenuItem11.Index = 1
		Me.MenuItem11.Text = "&Load"
		'
		'MenuItem7
		'
		Me.MenuItem7.Index = 2
		Me.MenuItem7.Text = "E&xit"
		'
		'MenuItem1
		'
		Me.MenuItem1.Index = 1
		Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6})
		Me.MenuItem1.Text = "&Connection"
		'
		'MenuItem2
		'
		Me.MenuItem2.Index = 0
		Me.MenuItem2.Text = "&Connect..."
		'
		'MenuItem3
		'
		Me.MenuItem3.Enabled = False
		Me.MenuItem3.Index = 1
		Me.MenuItem3.Text = "&Disconnect"
		'
		'MenuItem4
		'
		Me.MenuItem4.Enabled = False
		Me.MenuItem4.Index = 2
		Me.MenuItem4.Text = "&Transmit"
		'
		'MenuItem5
		'
		Me.MenuItem5.Index = 3
		Me.MenuItem5.Text = "C&lear"
		'
		'MenuItem6
		'
		Me.MenuItem6.Index = 4
		Me.MenuItem6.Text = "-"
		'
		'MenuItem12
		'
		Me.MenuItem12.Enabled = False
		Me.MenuItem12.Index = 2
		Me.MenuItem12.Text = "Auto &Learn"
		'
		'MenuItem13
		'
		Me.MenuItem13.Index = 3
		Me.MenuItem13.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem8, Me.MenuItem14})
		Me.MenuItem13.Text = "HELP"
		'
		'MenuItem8
		'
		Me.MenuItem8.Index = 0
		Me.MenuItem8.Text = "&ASCII Table"
		'
		'MenuItem14
		'
		Me.MenuItem14.Index = 1
		Me.MenuItem14.Text = "Custom Stream"
		'
		'ToolBar1
		'
		Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton7, Me.ToolBarButton5, Me.ToolBarButton8, Me.ToolBarButton6})
		Me.ToolBar1.DropDownArrows = True
		Me.ToolBar1.ImageList = Me.imlTB
		Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
		Me.ToolBar1.Name = "ToolBar1"
		Me.ToolBar1.ShowToolTips = True
		Me.ToolBar1.Size = New System.Drawing.Size(608, 58)
		Me.ToolBar1.TabIndex = 0
		'
		'ToolBarButton1
		'
		Me.ToolBarButton1.ImageIndex = 0
		Me.ToolBarButton1.Text = "&Connect"
		Me.ToolBarButton1.ToolTipText = "Connect to Com Port"
		'
		'ToolBarButton2
		'
		Me.ToolBarButton2.Enabled = False
		Me.ToolBarButton2.ImageIndex = 1
		Me.ToolBarButton2.Text = "&Disconnect"
		Me.ToolBarButton2.ToolTipText = "Disconnect"
		'
		'ToolBarButton3
		'
		Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
		'
		'ToolBarButton4
		'
		Me.ToolBarButton4.Enabled = False
		Me.ToolBarButton4.ImageIndex = 0
		Me.ToolBarButton4.Text = "&TX"
		Me.ToolBarButton4.ToolTipText = "Transmit Data"
		'
		'ToolBarButton7
		'
		Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
		'
		'ToolBarButton5
		'
		Me.ToolBarButton5.Text = "Clear"
		Me.ToolBarButton5.ToolTipText = "Clear all boxes"
		'
		'ToolBarButton8
		'
		Me.ToolBarButton8.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
		'
		'ToolBarButton6
		'
		Me.ToolBarButton6.ImageIndex = 2
		Me.ToolBarButton6.Text = "E&xit"
		Me.ToolBarButton6.ToolTipText = "Exit the application"
		'
		'imlTB
		'
		Me.imlTB.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
		Me.imlTB.ImageSize = New System.Drawing.Size(32, 32)
		Me.imlTB.ImageStream = CType(resources.GetObject("imlTB.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.imlTB.TransparentColor = System.Drawing.Color.Transparent
		'
		'sbr
		'
		Me.sbr.Location = New System.Drawing.Point(0, 401)
		Me.sbr.Name = "sbr"
		Me.sbr.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbpComNo, Me.sbpSettings, Me.sbpStatus})
		Me.sbr.ShowPanels = True
		Me.sbr.Size = New System.Drawing.Size(608, 16)
		Me.sbr.TabIndex = 1
		Me.sbr.Text = "StatusBar1"
		'
		'sbpSettings
		'
		Me.sbpSettings.Width = 300
		'
		'sbpStatus
		'
		Me.sbpStatus.Width = 500
		'
		'TextBox1
		'
		Me.TextBox1.AutoSize = False
		Me.TextBox1.Location = New System.Drawing.Point(8, 112)
		Me.TextBox1.Multiline = True
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.TextBox1.Size = New System.Drawing.Size(288, 72)
		Me.TextBox1.TabIndex = 2
		Me.TextBox1.Text = "123456<CR>"
		'
		'TextBox2
		'
		Me.TextBox2.Location = New System.Drawing.Point(8, 208)
		Me.TextBox2.Multiline = True
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.ReadOnly = True
		Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.TextBox2.Size = New System.Drawing.Size(288, 80)
		Me.TextBox2.TabIndex = 4
		Me.TextBox2.Text = ""
		'
		'textbox3
		'
		Me.textbox3.Location = New System.Drawing.Point(8, 312)
		Me.textbox3.Multiline = True
		Me.textbox3.Name = "textbox3"
		Me.textbox3.ReadOnly = True
		Me.textbox3.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.textbox3.Size = New System.Drawing.Size(288, 80)
		Me.textbox3.TabIndex = 9
		Me.textbox3.Text = ""
		'
		'Timer1
		'
		Me.Timer1.Interval = 500
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(8, 96)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(80, 16)
		Me.Label1.TabIndex = 10
		Me.Label1.Text = "Output Stream"
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(8, 192)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(112, 16)
		Me.Label2.TabIndex = 11
		Me.Label2.Text = "Output ASCII Stream"
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(8, 296)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(128, 16)
		Me.Label3.TabIndex = 12
		Me.Label3.Text = "Output Decimal Stream"
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(312, 296)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(80, 16)
		Me.Label4.TabIndex = 18
		Me.Label4.Text = "Input Decimal Stream"
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(312, 192)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(104, 16)
		Me.Label5.TabIndex = 17
		Me.Label5.Text = "Input ASCII Stream"
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(312, 96)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(72, 16)
		Me.Label6.TabIndex = 16
		Me.Label6.Text = "Input Stream"
		'
		'TextBox4
		'
		Me.TextBox4.Location = New System.Drawing.Point(312, 312)
		Me.TextBox4.Multiline = True
		Me.TextBox4.Name = "TextBox4"
		Me.TextBox4.ReadOnly = True
		Me.TextBox4.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.TextBox4.Size = New System.Drawing.Size(288, 80)
		Me.TextBox4.TabIndex = 99
		Me.TextBox4.Text = ""
		'
		'TextBox5
		'
		Me.TextBox5.Location = New System.Drawing.Point(312, 208)
		Me.TextBox5.Multiline = True
		Me.TextBox5.Name = "TextBox5"
		Me.TextBox5.ReadOnly = True
		Me.TextBox5.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.TextBox5.Size = New System.Drawing.Size(288, 80)
		Me.TextBox5.TabIndex = 99
		Me.TextBox5.Text = ""
		'
		'TextBox6
		'
		Me.TextBox6.AutoSize = False
		Me.TextBox6.Location = New System.Drawing.Point(312, 112)
		Me.TextBox6.Multiline = True
		Me.TextBox6.Name = "TextBox6"
		Me.TextBox6.ReadOnly = True
		Me.TextBox6.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.TextBox6.Size = New System.Drawing.Size(288, 72)
		Me.TextBox6.TabIndex = 99
		Me.TextBox6.Text = ""
		'
		'ComboBox4
		'
		Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox4.Items.AddRange(New Object() {"Even", "Odd", "None", "Mark"})
		Me.ComboBox4.Location = New System.Drawing.Point(336, 64)
		Me.ComboBox4.Name = "ComboBox4"
		Me.ComboBox4.Size = New System.Drawing.Size(56, 21)
		Me.ComboBox4.TabIndex = 27
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Location = New System.Drawing.Point(192, 72)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(49, 16)
		Me.Label8.TabIndex = 26
		Me.Label8.Text = "&Data bits"
		'
		'ComboBox3
		'
		Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox3.Items.AddRange(New Object() {"7", "8"})
		Me.ComboBox3.Location = New System.Drawing.Point(248, 64)
		Me.ComboBox3.Name = "ComboBox3"
		Me.ComboBox3.Size = New System.Drawing.Size(40, 21)
		Me.ComboBox3.TabIndex = 25
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Location = New System.Drawing.Point(296, 72)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(33, 16)
		Me.Label9.TabIndex = 24
		Me.Label9.Text = "&Parity"
		'
		'ComboBox2
		'
		Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox2.Items.AddRange(New Object() {"300", "600", "1200", "2400", "4800", "9600", "19200", "38400", "57600"})
		Me.ComboBox2.Location = New System.Drawing.Point(128, 64)
		Me.ComboBox2.Name = "ComboBox2"
		Me.ComboBox2.Size = New System.Drawing.Size(56, 21)
		Me.ComboBox2.TabIndex = 23
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Location = New System.Drawing.Point(96, 72)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(31, 16)
		Me.Label10.TabIndex = 22
		Me.Label10.Text = "&Baud"
		'
		'ComboBox1
		'
		Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox1.Items.AddRange(New Object() {"COM1", "COM2", "COM3", "COM4"})
		Me.ComboBox1.Location = New System.Drawing.Point(32, 64)
		Me.ComboBox1.Name = "ComboBox1"
		Me.ComboBox1.Size = New System.Drawing.Size(56, 21)
		Me.ComboBox1.TabIndex = 21
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Location = New System.Drawing.Point(8, 72)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(25, 16)
		Me.Label11.TabIndex = 20
		Me.Label11.Text = "P&ort"
		'
		'ComboBox6
		'
		Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox6.Items.AddRange(New Object() {"Custom", "Toledo", "Time"})
		Me.ComboBox6.Location = New System.Drawing.Point(440, 64)
		Me.ComboBox6.Name = "ComboBox6"
		Me.ComboBox6.Size = New System.Drawing.Size(64, 21)
		Me.ComboBox6.TabIndex = 30
		'
		'ComboBox7
		'
		Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox7.Items.AddRange(New Object() {"0.25", "0.5", "1", "1.5", "2", "3", "5", "10", "15", "20", "30"})
		Me.ComboBox7.Location = New System.Drawing.Point(552, 64)
		Me.ComboBox7.Name = "ComboBox7"
		Me.ComboBox7.Size = New System.Drawing.Size(48, 21)
		Me.ComboBox7.TabIndex = 31
		'
		'Label12
		'
		Me.Label12.Location = New System.Drawing.Point(400, 72)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(40, 16)
		Me.Label12.TabIndex = 32
		Me.Label12.Text = "Format"
		'
		'Label13
		'
		Me.Label13.Location = New System.Drawing.Point(504, 72)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(48, 16)
		Me.Label13.TabIndex = 33
		Me.Label13.Text = "interval"
		'
		'Form1
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(608, 417)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.ComboBox7)
		Me.Controls.Add(Me.ComboBox6)
		Me.Controls.Add(Me.ComboBox4)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.ComboBox3)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.ComboBox2)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.ComboBox1)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.TextBox4)
		Me.Controls.Add(Me.TextBox5)
		Me.Controls.Add(Me.TextBox6)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.textbox3)
		Me.Controls.Add(Me.TextBox2)
		Me.Controls.Add(Me.TextBox1)
		Me.Controls.Add(Me.sbr)
		Me.Controls.Add(Me.ToolBar1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Menu = Me.MainMenu1
		Me.Name = "Form1"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Valvinor Stream Viewer"
		CType(Me.sbpComNo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.sbpSettings, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.sbpStatus, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TrackBarTimeout = New System.Windows.Forms.TrackBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxResp = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelOk = New System.Windows.Forms.Label
        Me.LabelBad = New System.Windows.Forms.Label
        Me.LabelCnt = New System.Windows.Forms.Label
        Me.LabelDelay = New System.Windows.Forms.Label
        Me.LabelTimeout = New System.Windows.Forms.Label
        Me.LabelVer = New System.Windows.Forms.Label
        Me.LabelRecTimeout = New System.Windows.Forms.Label
        Me.ButtonGet = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBoxSend = New System.Windows.Forms.ComboBox
        Me.ComboBoxResp = New System.Windows.Forms.ComboBox
        Me.LabelWait = New System.Windows.Forms.Label
        Me.TextBoxHex = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(12, 12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(139, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Start"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.LargeChange = 1
        Me.TrackBar1.Location = New System.Drawing.Point(12, 39)
        Me.TrackBar1.Minimum = 1
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(121, 30)
        Me.TrackBar1.TabIndex = 2
        Me.TrackBar1.Value = 5
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 90)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(121, 20)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = ":Sd +89*00:00#"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(139, 90)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(75, 20)
        Me.TextBox2.TabIndex = 4
        Me.TextBox2.Text = "1"
        '
        'TrackBarTimeout
        '
        Me.TrackBarTimeout.AutoSize = False
        Me.TrackBarTimeout.LargeChange = 1
        Me.TrackBarTimeout.Location = New System.Drawing.Point(12, 140)
        Me.TrackBarTimeout.Maximum = 5
        Me.TrackBarTimeout.Minimum = 1
        Me.TrackBarTimeout.Name = "TrackBarTimeout"
        Me.TrackBarTimeout.Size = New System.Drawing.Size(121, 30)
        Me.TrackBarTimeout.TabIndex = 5
        Me.TrackBarTimeout.Value = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(139, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 26)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Loop interval " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "seconds"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(139, 141)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 26)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Response timeout " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "secsonds"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBoxResp
        '
        Me.TextBoxResp.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxResp.Location = New System.Drawing.Point(12, 177)
        Me.TextBoxResp.Name = "TextBoxResp"
        Me.TextBoxResp.ReadOnly = True
        Me.TextBoxResp.Size = New System.Drawing.Size(121, 20)
        Me.TextBoxResp.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(139, 181)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Response"
        '
        'LabelOk
        '
        Me.LabelOk.AutoSize = True
        Me.LabelOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOk.ForeColor = System.Drawing.Color.Green
        Me.LabelOk.Location = New System.Drawing.Point(21, 230)
        Me.LabelOk.Name = "LabelOk"
        Me.LabelOk.Size = New System.Drawing.Size(24, 13)
        Me.LabelOk.TabIndex = 10
        Me.LabelOk.Text = "OK"
        Me.LabelOk.Visible = False
        '
        'LabelBad
        '
        Me.LabelBad.AutoSize = True
        Me.LabelBad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelBad.Location = New System.Drawing.Point(66, 230)
        Me.LabelBad.Name = "LabelBad"
        Me.LabelBad.Size = New System.Drawing.Size(32, 13)
        Me.LabelBad.TabIndex = 11
        Me.LabelBad.Text = "BAD"
        Me.LabelBad.Visible = False
        '
        'LabelCnt
        '
        Me.LabelCnt.AutoSize = True
        Me.LabelCnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCnt.ForeColor = System.Drawing.Color.Blue
        Me.LabelCnt.Location = New System.Drawing.Point(201, 194)
        Me.LabelCnt.Name = "LabelCnt"
        Me.LabelCnt.Size = New System.Drawing.Size(13, 13)
        Me.LabelCnt.TabIndex = 12
        Me.LabelCnt.Text = "0"
        '
        'LabelDelay
        '
        Me.LabelDelay.AutoSize = True
        Me.LabelDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDelay.ForeColor = System.Drawing.Color.Blue
        Me.LabelDelay.Location = New System.Drawing.Point(211, 46)
        Me.LabelDelay.Name = "LabelDelay"
        Me.LabelDelay.Size = New System.Drawing.Size(13, 13)
        Me.LabelDelay.TabIndex = 13
        Me.LabelDelay.Text = "0"
        '
        'LabelTimeout
        '
        Me.LabelTimeout.AutoSize = True
        Me.LabelTimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTimeout.ForeColor = System.Drawing.Color.Blue
        Me.LabelTimeout.Location = New System.Drawing.Point(235, 148)
        Me.LabelTimeout.Name = "LabelTimeout"
        Me.LabelTimeout.Size = New System.Drawing.Size(13, 13)
        Me.LabelTimeout.TabIndex = 14
        Me.LabelTimeout.Text = "0"
        '
        'LabelVer
        '
        Me.LabelVer.AutoSize = True
        Me.LabelVer.Location = New System.Drawing.Point(226, 17)
        Me.LabelVer.Name = "LabelVer"
        Me.LabelVer.Size = New System.Drawing.Size(28, 13)
        Me.LabelVer.TabIndex = 15
        Me.LabelVer.Text = "v1.0"
        '
        'LabelRecTimeout
        '
        Me.LabelRecTimeout.AutoSize = True
        Me.LabelRecTimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRecTimeout.ForeColor = System.Drawing.Color.DarkOrange
        Me.LabelRecTimeout.Location = New System.Drawing.Point(127, 230)
        Me.LabelRecTimeout.Name = "LabelRecTimeout"
        Me.LabelRecTimeout.Size = New System.Drawing.Size(63, 13)
        Me.LabelRecTimeout.TabIndex = 16
        Me.LabelRecTimeout.Text = "TIMEOUT"
        Me.LabelRecTimeout.Visible = False
        '
        'ButtonGet
        '
        Me.ButtonGet.Location = New System.Drawing.Point(220, 88)
        Me.ButtonGet.Name = "ButtonGet"
        Me.ButtonGet.Size = New System.Drawing.Size(36, 23)
        Me.ButtonGet.TabIndex = 17
        Me.ButtonGet.Text = "Get"
        Me.ToolTip1.SetToolTip(Me.ButtonGet, "Send command and fill in response" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Waits 2 seconds for response")
        Me.ButtonGet.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(42, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Send data"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(137, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Expected data"
        '
        'ComboBoxSend
        '
        Me.ComboBoxSend.FormattingEnabled = True
        Me.ComboBoxSend.Location = New System.Drawing.Point(12, 116)
        Me.ComboBoxSend.Name = "ComboBoxSend"
        Me.ComboBoxSend.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxSend.TabIndex = 20
        '
        'ComboBoxResp
        '
        Me.ComboBoxResp.FormattingEnabled = True
        Me.ComboBoxResp.Location = New System.Drawing.Point(139, 116)
        Me.ComboBoxResp.Name = "ComboBoxResp"
        Me.ComboBoxResp.Size = New System.Drawing.Size(75, 21)
        Me.ComboBoxResp.TabIndex = 21
        '
        'LabelWait
        '
        Me.LabelWait.AutoSize = True
        Me.LabelWait.BackColor = System.Drawing.Color.Black
        Me.LabelWait.ForeColor = System.Drawing.Color.Yellow
        Me.LabelWait.Location = New System.Drawing.Point(225, 119)
        Me.LabelWait.Name = "LabelWait"
        Me.LabelWait.Size = New System.Drawing.Size(29, 13)
        Me.LabelWait.TabIndex = 22
        Me.LabelWait.Text = "Wait"
        Me.LabelWait.Visible = False
        '
        'TextBoxHex
        '
        Me.TextBoxHex.Location = New System.Drawing.Point(12, 203)
        Me.TextBoxHex.Name = "TextBoxHex"
        Me.TextBoxHex.Size = New System.Drawing.Size(121, 20)
        Me.TextBoxHex.TabIndex = 23
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(139, 206)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Hex"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(266, 252)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBoxHex)
        Me.Controls.Add(Me.LabelWait)
        Me.Controls.Add(Me.ComboBoxResp)
        Me.Controls.Add(Me.ComboBoxSend)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ButtonGet)
        Me.Controls.Add(Me.LabelRecTimeout)
        Me.Controls.Add(Me.LabelVer)
        Me.Controls.Add(Me.LabelTimeout)
        Me.Controls.Add(Me.LabelDelay)
        Me.Controls.Add(Me.LabelCnt)
        Me.Controls.Add(Me.LabelBad)
        Me.Controls.Add(Me.LabelOk)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxResp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TrackBarTimeout)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBox1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", Global.FenleRel.My.MySettings.Default, "MainLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = Global.FenleRel.My.MySettings.Default.MainLocation
        Me.Name = "Form1"
        Me.Text = "AP Serial Test"
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TrackBarTimeout As System.Windows.Forms.TrackBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxResp As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelOk As System.Windows.Forms.Label
    Friend WithEvents LabelBad As System.Windows.Forms.Label
    Friend WithEvents LabelCnt As System.Windows.Forms.Label
    Friend WithEvents LabelDelay As System.Windows.Forms.Label
    Friend WithEvents LabelTimeout As System.Windows.Forms.Label
    Friend WithEvents LabelVer As System.Windows.Forms.Label
    Friend WithEvents LabelRecTimeout As System.Windows.Forms.Label
    Friend WithEvents ButtonGet As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSend As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxResp As System.Windows.Forms.ComboBox
    Friend WithEvents LabelWait As System.Windows.Forms.Label
    Friend WithEvents TextBoxHex As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class

' Runs a serial-port loopback test. The user picks a COM port, a command and an expected reply,
' and the settings are restored on load and saved on close. Button1 opens the port and starts
' Timer1. Each tick sends the command, waits for a reply as long as the expected one, then
' compares the two; a mismatch or timeout stops the run. ButtonGet records the device's actual
' reply as the expected text. The port is shared between both buttons, so ButtonGet is disabled
' while a run holds it open.
Imports System.IO.Ports

Public Class Form1

    ''' <summary>
    ''' Whole-second timestamps that bound the receive wait in Timer1_Tick.
    ''' </summary>
    Dim tickBegin As Int64 = 0
    Dim tickEnd As Int64 = 0
    Dim Resp As String = ""
    ''' <summary>
    ''' Number of commands sent in the current run; reset on each Start.
    ''' </summary>
    Dim Cnt As Integer

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The saved index maps back to a port name because Form1_Load fills the list in order, so
        ' index 0 is COM1.
        My.Settings.ComPort = ComboBox1.SelectedIndex
        My.Settings.TestCmd = TextBox1.Text
        My.Settings.TestResp = TextBox2.Text
        My.Settings.Delay = TrackBar1.Value
        My.Settings.Timeout = TrackBarTimeout.Value
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Build com port list
        For i = 1 To 255
            ComboBox1.Items.Add("COM" & i)
        Next
        ComboBox1.SelectedIndex = My.Settings.ComPort
        'Test command and response
        TextBox1.Text = My.Settings.TestCmd
        TextBox2.Text = My.Settings.TestResp
        'Delay slider
        TrackBar1.Value = My.Settings.Delay
        TrackBarTimeout.Value = My.Settings.Timeout
        LabelDelay.Text = TrackBar1.Value
        LabelTimeout.Text = TrackBarTimeout.Value
        'Align messages
        LabelBad.Left = LabelOk.Left
        LabelRecTimeout.Left = LabelOk.Left
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If SerialPort1.IsOpen = False Then
            SerialPort1.PortName = ComboBox1.SelectedItem
            Try
                SerialPort1.Open()
            Catch ex As Exception
                ' An absent or busy port: report it and stay stopped.
                MessageBox.Show(SerialPort1.PortName & ": " & ex.Message)
                Exit Sub
            End Try
            Button1.Text = "Stop"
            ButtonGet.Enabled = False
            Cnt = 0
            ' The first tick comes after 100 ms; Timer1_Tick then resets the interval to the delay
            ' slider's value in seconds.
            Timer1.Interval = 100
            Timer1.Enabled = True
        Else
            Timer1.Enabled = False
            SerialPort1.Close()
            Button1.Text = "Start"
            ButtonGet.Enabled = True
            ' Stopping, whether from the user or from Timer1_Tick through PerformClick, adds the
            ' command and reply just used to the history lists.
            UpdateComboBoxes()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim s As String

        ' .. read until the response is as long as the expected data
        LabelOk.Visible = False
        LabelBad.Visible = False
        LabelRecTimeout.Visible = False

        Timer1.Interval = TrackBar1.Value * 1000
        Cnt = Cnt + 1
        Resp = ""
        SerialPort1.Write(TextBox1.Text)
        ' Int truncates to whole seconds, so with a timeout of 2 the loop gives up once the second
        ' counter has advanced by 3, which is after more than 2 and up to 3 seconds.
        tickBegin = Int(DateTime.Now.Ticks / TimeSpan.TicksPerSecond)
        ' This loop blocks the UI thread. ReadExisting can return more than the expected length,
        ' and the extra text then fails the comparison below.
        While Resp.Length < TextBox2.Text.Length
            If SerialPort1.BytesToRead > 0 Then Resp = Resp & SerialPort1.ReadExisting()
            tickEnd = Int(DateTime.Now.Ticks / TimeSpan.TicksPerSecond)
            If (tickEnd - tickBegin) > TrackBarTimeout.Value Then
                'End on receive timeout
                LabelRecTimeout.Visible = True
                Button1.PerformClick()
                Exit Sub
            End If
        End While

        Me.TextBoxResp.Text = Resp

        'Show hex
        If Resp.Length > 0 Then
            s = ""
            For i = 1 To Resp.Length
                ' Each character's code is written without padding, so a line feed adds "A" and
                ' "A" itself adds "41".
                s = s + Hex(Asc(Mid(Resp, i, 1)))
            Next
            TextBoxHex.Text = s
        End If

        If Resp <> TextBox2.Text Then
            'Stop if error
            LabelBad.Visible = True
            ' Clicking Button1 while the port is open takes its stop branch.
            Button1.PerformClick()
        Else
            Me.LabelCnt.Text = Cnt
            LabelOk.Visible = True
        End If
    End Sub

    Private Sub TrackBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.ValueChanged
        Me.LabelDelay.Text = TrackBar1.Value
    End Sub

    Private Sub TrackBarTimeout_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarTimeout.ValueChanged
        Me.LabelTimeout.Text = TrackBarTimeout.Value
    End Sub

    Private Sub ButtonGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGet.Click
        LabelWait.Visible = True
        ' Lets the wait label paint before the blocking Sleep.
        System.Windows.Forms.Application.DoEvents()
        SerialPort1.PortName = ComboBox1.SelectedItem
        Try
            SerialPort1.Open()
        Catch ex As Exception
            LabelWait.Visible = False
            MessageBox.Show(SerialPort1.PortName & ": " & ex.Message)
            Exit Sub
        End Try
        SerialPort1.Write(Me.TextBox1.Text)
        System.Threading.Thread.Sleep(2000)
        ' Whatever arrived within the fixed two seconds becomes the expected reply, which may be
        ' empty.
        Resp = If(SerialPort1.BytesToRead > 0, SerialPort1.ReadExisting(), "")
        Me.TextBox2.Text = Resp
        SerialPort1.Close()
        LabelWait.Visible = False
    End Sub

    Private Sub UpdateComboBoxes()
        Dim s As Integer
        ' FindStringExact returns -1 when no item matches, so a command is added only once.
        s = ComboBoxSend.FindStringExact(Me.TextBox1.Text)
        If s < 0 Then
            'not found then add to the send list
            ComboBoxSend.Items.Add(Me.TextBox1.Text)
        End If
        s = ComboBoxResp.FindStringExact(Me.TextBox2.Text)
        If s < 0 Then
            'not found then add to the response list
            ComboBoxResp.Items.Add(Me.TextBox2.Text)
        End If
    End Sub
End Class

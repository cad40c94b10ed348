' Tests through Form1 as the program shows it. The serial tests talk to the device's stand-in on
' COM1, which the README's test command starts in this assembly's folder (stubs/serial-device).
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' xUnit builds a new instance for each test, so every test gets its own Form1 from the constructor
''' and Dispose closes it afterwards. The assembly attribute runs tests one at a time, so two forms
''' never use the port at once.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly f As New FenleRel.Form1

    Public Sub New()
        ' Each test starts as a first start does.
        FenleRel.My.MySettings.Default.Reload()
        ' Show raises the form's Load, so whatever the form sets up there is in place before a
        ' test reads its controls.
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A test may end with the loop still running. Clicking Button1 again stops it, which frees
        ' the port for the next test's form.
        If f.SerialPort1.IsOpen Then f.Button1.PerformClick()
        f.Dispose()
    End Sub

    ' Lets the form run its timer and events until done() holds or the seconds pass.
    Private Shared Function Until(ByVal done As Func(Of Boolean), ByVal seconds As Integer) As Boolean
        Dim limit = DateTime.Now.AddSeconds(seconds)
        While Not done() AndAlso DateTime.Now < limit
            ' DoEvents pumps the message queue so the form's timer ticks and events can run while
            ' the test waits. Sleep keeps the wait from spinning.
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' done() is checked once more, so a condition met right at the deadline still counts. For
        ' example, Until(..., 5) is False only if the condition still fails after about five
        ' seconds.
        Return done()
    End Function

    Private Sub StartLoop(ByVal send As String, ByVal expected As String)
        f.TextBox1.Text = send
        f.TextBox2.Text = expected
        ' Both sliders go to 1, rather than the 5 and 3 a first start shows.
        f.TrackBar1.Value = 1
        f.TrackBarTimeout.Value = 1
        f.Button1.PerformClick()
        ' While the loop runs, Button1 reads Stop and Get is disabled. AssertStopped checks the
        ' reverse.
        Assert.Equal("Stop", f.Button1.Text)
        Assert.False(f.ButtonGet.Enabled)
    End Sub

    ' Clicks the button on COM2, where no port is, and closes the message box that it shows.
    Private Function ReportsAbsentPort(ByVal button As Button) As Boolean
        Dim shown = False
        ' Items run COM1 to COM255 in order, so index 1 is COM2.
        f.ComboBox1.SelectedIndex = 1
        Using t As New System.Windows.Forms.Timer With {.Interval = 200}
            ' PerformClick does not return until the box closes. The timer ticks while it is open,
            ' closing every open form other than f and recording that one appeared.
            AddHandler t.Tick, Sub()
                                   For Each g In Application.OpenForms.Cast(Of Form)().Where(Function(o) o IsNot f).ToArray()
                                       shown = True
                                       g.Close()
                                   Next
                               End Sub
            t.Start()
            button.PerformClick()
        End Using
        ' Index 0 puts the form back on COM1 for the steps that follow.
        f.ComboBox1.SelectedIndex = 0
        Return shown
    End Function

    Private Sub AssertStopped()
        Assert.False(f.SerialPort1.IsOpen)
        Assert.Equal("Start", f.Button1.Text)
        Assert.True(f.ButtonGet.Enabled)
    End Sub

    <Fact>
    Public Sub FirstStartShowsPortsAndDesignersValues()
        Assert.Equal(255, f.ComboBox1.Items.Count)
        Assert.Equal("COM255", f.ComboBox1.Items(254))
        Assert.Equal("COM1", f.ComboBox1.Text)
        Assert.Equal(":Sd +89*00:00#", f.TextBox1.Text)
        Assert.Equal("1", f.TextBox2.Text)
        Assert.Equal(5, f.TrackBar1.Value)
        Assert.Equal("5", f.LabelDelay.Text)
        Assert.Equal(3, f.TrackBarTimeout.Value)
        Assert.Equal("3", f.LabelTimeout.Text)
    End Sub

    <Fact>
    Public Sub SlidersShowTheirValues()
        ' The labels follow each slider as soon as Value changes, with no click needed.
        f.TrackBar1.Value = 8
        f.TrackBarTimeout.Value = 1
        Assert.Equal("8", f.LabelDelay.Text)
        Assert.Equal("1", f.LabelTimeout.Text)
    End Sub

    <Fact>
    Public Sub ClosingKeepsSettingsForTheNextStart()
        ' Index 4 is COM5.
        f.ComboBox1.SelectedIndex = 4
        f.TextBox1.Text = ":Gd#"
        f.TextBox2.Text = "+00*00:00#"
        f.TrackBar1.Value = 7
        f.TrackBarTimeout.Value = 2
        f.Location = New Point(120, 90)
        f.Close()
        Using g As New FenleRel.Form1
            g.Show()
            Assert.Equal("COM5", g.ComboBox1.Text)
            Assert.Equal(":Gd#", g.TextBox1.Text)
            Assert.Equal("+00*00:00#", g.TextBox2.Text)
            Assert.Equal("7", g.LabelDelay.Text)
            Assert.Equal("2", g.LabelTimeout.Text)
            Assert.Equal(New Point(120, 90), g.Location)
        End Using
    End Sub

    <Fact>
    Public Sub GetPutsTheReplyIntoExpectedData()
        ' A valid declination, an invalid one, and a command that gets no reply.
        Dim cases = {":Sd +89*00:00#", "1", ":Sd +95*00:00#", "0", ":Xx#", ""}
        ' The array holds pairs of command and expected reply. For example, i = 2 sends ":Sd
        ' +95*00:00#" and expects "0".
        For i = 0 To cases.Length - 1 Step 2
            f.TextBox1.Text = cases(i)
            f.ButtonGet.PerformClick()
            Assert.Equal(cases(i + 1), f.TextBox2.Text)
        Next
        Assert.False(f.LabelWait.Visible)
        Assert.True(ReportsAbsentPort(f.ButtonGet))
        Assert.False(f.LabelWait.Visible)
        ' TextBox2 was already empty from the no-reply case, so this shows the absent port put
        ' nothing into it.
        Assert.Equal("", f.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub LoopCountsGoodReplies()
        Assert.True(ReportsAbsentPort(f.Button1))
        AssertStopped()
        StartLoop(":Sd -10*30:15#", "1")
        ' A count above 1 means at least two good replies, so the loop went round more than once.
        Assert.True(Until(Function() Val(f.LabelCnt.Text) > 1, 5))
        Assert.True(f.LabelOk.Visible)
        Assert.Equal("1", f.TextBoxResp.Text)
        ' 31 is the hexadecimal ASCII code of the reply "1".
        Assert.Equal("31", f.TextBoxHex.Text)
        Assert.True(f.SerialPort1.IsOpen)
    End Sub

    <Fact>
    Public Sub WrongReplyShowsBadAndStops()
        StartLoop(":Sd +95*00:00#", "1")
        ' The reply "0" differs from the expected "1".
        Assert.True(Until(Function() f.LabelBad.Visible, 5))
        Assert.Equal("0", f.TextBoxResp.Text)
        AssertStopped()
    End Sub

    <Fact>
    Public Sub NoReplyShowsTimeoutAndStops()
        StartLoop(":Xx#", "1")
        ' The command gets no reply, so the timeout label shows rather than the bad one.
        Assert.True(Until(Function() f.LabelRecTimeout.Visible, 5))
        Assert.False(f.LabelBad.Visible)
        AssertStopped()
    End Sub

    <Fact>
    Public Sub StopAddsToTheHistoryListsOnce()
        For i = 1 To 2
            StartLoop(":Gd#", "+00*00:00#")
            f.Button1.PerformClick()
            AssertStopped()
        Next
        ' Two rounds with the same texts leave one entry in each list, so a repeated stop adds no
        ' duplicate.
        Assert.Equal(New Object() {":Gd#"}, f.ComboBoxSend.Items.Cast(Of Object)().ToArray())
        Assert.Equal(New Object() {"+00*00:00#"}, f.ComboBoxResp.Items.Cast(Of Object)().ToArray())
    End Sub
End Class

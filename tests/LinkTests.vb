Partial Public Class PanelTests
    ''' <summary>
    ''' Bound to port 0 on loopback, so the system picks a free port; its real endpoint becomes the
    ''' form's processor address.
    ''' </summary>
    Private ReadOnly Processor As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))

    Private Sub Connect()
        ' Receive gives up after 3 s, so a datagram that never comes fails the test instead of
        ' hanging it.
        Processor.Client.ReceiveTimeout = 3000
        Form = New Form1
        Form.Show()
        ' Port 0 lets the form's client take any free port; Answer reads the real one from
        ' Form.Link.
        Form.WSAddress.Text = "127.0.0.1:0"
        Form.ProcessorAddress.Text = Processor.Client.LocalEndPoint.ToString()
        Form.ConnectButton.PerformClick()
    End Sub

    Private Function Received() As String
        Return Encoding.ASCII.GetString(Processor.Receive(Nothing))
    End Function

    Private Sub Answer(message As String)
        Dim data = Encoding.ASCII.GetBytes(message)
        Processor.Send(data, data.Length, DirectCast(Form.Link.Client.LocalEndPoint, IPEndPoint))
    End Sub

    Private Shared Sub Mouse(control As Control, handler As String)
        ' Calls the protected OnMouseDown or OnMouseUp through reflection, which raises the event
        ' the form handles, with no real mouse.
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    ''' <summary>
    ''' DoEvents lets the form's timer tick on this thread; after 3 s it stops and returns the last
    ''' check.
    ''' </summary>
    Private Shared Function Pump(done As Func(Of Boolean)) As Boolean
        Dim until = Date.Now.AddSeconds(3)
        While Not done() AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return done()
    End Function

    <Fact>
    Public Sub LatchedSwitchStaysOnAndMomentarySwitchGoesOffOnRelease()
        Connect()
        Form.Latches(0).Checked = True
        Mouse(Form.Switches(0), "OnMouseDown")
        Mouse(Form.Switches(0), "OnMouseUp")
        Assert.Equal("S1=1", Received())
        ' Switch and tx images change at once inside SetSwitch and Send, so no pumping is needed
        ' here.
        Assert.True(Shows(Form.Switches(0), My.Resources.siskswR))
        Assert.True(Shows(Form.TxLamp, My.Resources.tx_on))
        Mouse(Form.Switches(0), "OnMouseDown")
        ' A second press on a latched switch turns it off without any MouseUp.
        Assert.Equal("S1=0", Received())

        Form.Latches(1).Checked = False
        Mouse(Form.Switches(1), "OnMouseDown")
        Assert.Equal("S2=1", Received())
        Mouse(Form.Switches(1), "OnMouseUp")
        Assert.Equal("S2=0", Received())
        Assert.True(Shows(Form.Switches(1), My.Resources.siskswL))
        ' The tx lamp goes dark only at a tick with nothing sent since the previous one.
        Assert.True(Pump(Function() Shows(Form.TxLamp, My.Resources.off)))
    End Sub

    <Fact>
    Public Sub SetpointGoesOutAndIndicatorAndGaugeReadingsComeIn()
        Connect()
        Form.Setpoints(2).Value = 40
        Assert.Equal("P3=40", Received())
        Answer("I4=1")
        Answer("G3=40")
        ' By the time the later G3 answer shows, the earlier I4 answer has been read as well.
        Assert.True(Pump(Function() Form.GaugeReadings(2).Text = "40"))
        Assert.True(Shows(Form.Indicators(3), My.Resources._on))
        Assert.True(Shows(Form.RxLamp, My.Resources.rx_on))
        ' The rx lamp turns off at the first tick that finds nothing waiting.
        Assert.True(Pump(Function() Shows(Form.RxLamp, My.Resources.off)))
    End Sub

    <Fact>
    Public Sub EmptyAddressOpensNothingAndGarbledDatagramsChangeNothing()
        Dim closer As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot Form)?.Close()
        Form = New Form1
        Form.Show()
        Form.WSAddress.Text = ""
        Form.ConnectButton.PerformClick()
        closer.Dispose()
        Assert.Null(Form.Link)
        Form.Dispose()

        Connect()
        ' Each fails the panel's pattern: out-of-range number, value other than 0 or 1, unknown
        ' letter, or text that is no number.
        For Each garbled In {"I9=1", "I1=2", "G5=3", "G1=abc", "X1=1", "hello"}
            Answer(garbled)
        Next
        ' A valid message after the garbled ones; once its reading shows, the earlier datagrams
        ' have been read too.
        Answer("G2=7")
        Assert.True(Pump(Function() Form.GaugeReadings(1).Text = "7"))
        Assert.True(Form.Indicators.All(Function(p) Shows(p, My.Resources.off)))
        Assert.Equal("--", Form.GaugeReadings(0).Text)
    End Sub
End Class

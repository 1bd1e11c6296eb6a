''' <summary>
''' Builds a control-panel window of six switches with latch boxes and indicator lamps, four gauges
''' with readings, four setpoints and two address boxes, binding each name box, latch and address to
''' My.Settings. Connect opens a UdpClient on the WS address and remembers the processor endpoint;
''' afterwards each switch or setpoint change goes out as an ASCII datagram such as "S2=1" or
''' "P3=40". A 100 ms timer drains incoming datagrams, lighting indicators for "I&lt;n&gt;=0|1" and
''' writing gauge readings for "G&lt;n&gt;=value". The rx and tx lamps share the Sent flag and the
''' tick to show traffic since the previous tick.
''' </summary>
Public Class Form1
    Inherits Form

    ''' <summary>
    ''' An upper bound of 5 gives six elements and 3 gives four; element i appears as number i+1 in
    ''' setting names and messages.
    ''' </summary>
    Friend SwitchNames(5), IndicatorNames(5), GaugeNames(3), SetpointNames(3) As TextBox
    Friend Switches(5), Indicators(5), GaugeFaces(3) As PictureBox
    Friend Latches(5) As CheckBox
    Friend GaugeReadings(3) As Label
    Friend Setpoints(3) As NumericUpDown
    Friend WSAddress, ProcessorAddress As TextBox
    Friend WithEvents ConnectButton As Button
    Friend RxLamp, TxLamp As PictureBox
    Friend Link As UdpClient
    Private Processor As IPEndPoint
    Private WithEvents ReceiveTimer As New Timer With {.Interval = 100}
    ''' <summary>
    ''' Set by Send, then read and cleared by each tick, so the tx lamp stays lit until a tick
    ''' passes with nothing sent.
    ''' </summary>
    Private Sent As Boolean
    ''' <summary>
    ''' Switch_MouseDown reads a latched switch's state by comparing Switches(i).Image with SwitchOn
    ''' by reference, so the images must be these held objects.
    ''' </summary>
    Private ReadOnly SwitchOff As Image = My.Resources.siskswL, SwitchOn As Image = My.Resources.siskswR
    Private ReadOnly LampOff As Image = My.Resources.off, IndicatorOn As Image = My.Resources._on
    Private ReadOnly RxOn As Image = My.Resources.rx_on, TxOn As Image = My.Resources.tx_on

    Public Sub New()
        Text = "Robot panel"
        Icon = My.Resources.applications_24
        ClientSize = New Size(760, 440)
        For i = 0 To 5
            ' Rows sit 56 px apart, from y=10 for row 0 to y=290 for row 5.
            Dim y = 10 + i * 56
            SwitchNames(i) = Bound(New TextBox, "Text", "Switch" & (i + 1), 10, y)
            Switches(i) = Picture(SwitchOff, 120, y)
            AddHandler Switches(i).MouseDown, AddressOf Switch_MouseDown
            AddHandler Switches(i).MouseUp, AddressOf Switch_MouseUp
            Latches(i) = Bound(New CheckBox With {.Text = "Latch", .AutoSize = True}, "Checked", "Latch" & (i + 1), 160, y)
            IndicatorNames(i) = Bound(New TextBox, "Text", "Indicator" & (i + 1), 240, y)
            Indicators(i) = Picture(LampOff, 350, y)
        Next
        Dim faces = {My.Resources.mph, My.Resources.MQ, My.Resources.mq_gauge, My.Resources.sp2}
        For i = 0 To 3
            ' Lays the gauges out in a 2x2 grid: i=0 at (400,10), 1 at (580,10), 2 at (400,150), 3
            ' at (580,150).
            Dim x = 400 + (i Mod 2) * 180, y = 10 + (i \ 2) * 140
            GaugeNames(i) = Bound(New TextBox, "Text", "Gauge" & (i + 1), x, y)
            GaugeFaces(i) = Picture(faces(i), x, y + 26)
            GaugeReadings(i) = Place(New Label With {.Text = "--", .AutoSize = True}, x + 104, y + 66)
            SetpointNames(i) = Bound(New TextBox, "Text", "Setpoint" & (i + 1), 400, 290 + i * 28)
            Setpoints(i) = Place(New NumericUpDown With {.Width = 80}, 510, 290 + i * 28)
            ' ValueChanged also fires when Value is set in code; before Connect, Send drops the
            ' message.
            AddHandler Setpoints(i).ValueChanged, AddressOf Setpoint_ValueChanged
        Next
        Place(New Label With {.Text = "WS address", .AutoSize = True}, 10, 407)
        WSAddress = Bound(New TextBox With {.Width = 120}, "Text", "WS_Address", 90, 404)
        Place(New Label With {.Text = "Processor", .AutoSize = True}, 220, 407)
        ProcessorAddress = Bound(New TextBox With {.Width = 120}, "Text", "Processor_address", 290, 404)
        ConnectButton = Place(New Button With {.Text = "Connect"}, 420, 402)
        Place(New Label With {.Text = "rx", .AutoSize = True}, 510, 407)
        RxLamp = Picture(LampOff, 530, 402)
        Place(New Label With {.Text = "tx", .AutoSize = True}, 570, 407)
        TxLamp = Picture(LampOff, 590, 402)
    End Sub

    Private Sub ConnectButton_Click(sender As Object, e As EventArgs) Handles ConnectButton.Click
        ' Both are parsed before the check, and the message names the WS address first when both
        ' are bad.
        Dim local = ParseAddress(WSAddress.Text), remote = ParseAddress(ProcessorAddress.Text)
        If local Is Nothing OrElse remote Is Nothing Then
            MessageBox.Show(If(local Is Nothing, "The WS address", "The processor address") & " is empty or not an IP address and port, such as 127.0.0.1:5001.", Text)
            Return
        End If
        ' Closing the earlier client releases its local port, so reconnecting with the same WS
        ' address can bind again.
        If Link IsNot Nothing Then Link.Close()
        Link = New UdpClient(local)
        Processor = remote
        ' The timer starts only after Link is set, so the tick can use Link without a null check.
        ReceiveTimer.Start()
    End Sub

    Private Shared Function ParseAddress(address As String) As IPEndPoint
        Dim parts = address.Split(":"c), ip As IPAddress = Nothing, port As Integer
        If parts.Length = 2 AndAlso IPAddress.TryParse(parts(0), ip) AndAlso Integer.TryParse(parts(1), port) AndAlso port >= 0 AndAlso port <= 65535 Then Return New IPEndPoint(ip, port)
        Return Nothing
    End Function

    Private Sub Switch_MouseDown(sender As Object, e As MouseEventArgs)
        ' All six pictures share this handler, so the sender's position tells which switch was
        ' pressed.
        Dim i = Array.IndexOf(Switches, sender)
        ' Latched: each press flips the switch. Momentary: a press always turns it on and MouseUp
        ' turns it off.
        SetSwitch(i, If(Latches(i).Checked, Switches(i).Image IsNot SwitchOn, True))
    End Sub

    Private Sub Switch_MouseUp(sender As Object, e As MouseEventArgs)
        Dim i = Array.IndexOf(Switches, sender)
        If Not Latches(i).Checked Then SetSwitch(i, False)
    End Sub

    Private Sub SetSwitch(i As Integer, [on] As Boolean)
        Switches(i).Image = If([on], SwitchOn, SwitchOff)
        ' For example switch index 1 turned on sends "S2=1".
        Send("S" & (i + 1) & "=" & If([on], 1, 0))
    End Sub

    Private Sub Setpoint_ValueChanged(sender As Object, e As EventArgs)
        ' Setpoints(2) set to 40 sends "P3=40".
        Send("P" & (Array.IndexOf(Setpoints, sender) + 1) & "=" & DirectCast(sender, NumericUpDown).Value)
    End Sub

    Private Sub Send(message As String)
        If Link Is Nothing Then Return
        Dim data = Encoding.ASCII.GetBytes(message)
        Link.Send(data, data.Length, Processor)
        TxLamp.Image = TxOn
        Sent = True
    End Sub

    Private Sub ReceiveTimer_Tick(sender As Object, e As EventArgs) Handles ReceiveTimer.Tick
        ' The rx lamp shows whether anything was waiting at this tick.
        RxLamp.Image = If(Link.Available > 0, RxOn, LampOff)
        While Link.Available > 0
            Dim from As IPEndPoint = Nothing
            ' Only whole messages I1 to I6 with 0 or 1, or G1 to G4 with a signed decimal, match;
            ' anything else fails and changes nothing. For "G2=7", g is "2" and v is "7", so
            ' GaugeReadings(1) shows 7.
            Dim m = Regex.Match(Encoding.ASCII.GetString(Link.Receive(from)), "^(?:I(?<i>[1-6])=(?<v>[01])|G(?<g>[1-4])=(?<v>-?\d+(?:\.\d+)?))$")
            If m.Groups("i").Success Then Indicators(CInt(m.Groups("i").Value) - 1).Image = If(m.Groups("v").Value = "1", IndicatorOn, LampOff)
            If m.Groups("g").Success Then GaugeReadings(CInt(m.Groups("g").Value) - 1).Text = m.Groups("v").Value
        End While
        If Not Sent Then TxLamp.Image = LampOff
        Sent = False
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            ReceiveTimer.Dispose()
            If Link IsNot Nothing Then Link.Close()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Function Place(Of T As Control)(control As T, x As Integer, y As Integer) As T
        control.Location = New Point(x, y)
        Controls.Add(control)
        Return control
    End Function

    Private Function Bound(Of T As Control)(control As T, [property] As String, setting As String, x As Integer, y As Integer) As T
        ' With formatting off and OnPropertyChanged, each keystroke or check goes straight into
        ' My.Settings, and the control first shows the stored value.
        Place(control, x, y).DataBindings.Add([property], My.Settings, setting, False, DataSourceUpdateMode.OnPropertyChanged)
        Return control
    End Function

    Private Function Picture(image As Image, x As Integer, y As Integer) As PictureBox
        Return Place(New PictureBox With {.Image = image, .SizeMode = PictureBoxSizeMode.AutoSize}, x, y)
    End Function
End Class

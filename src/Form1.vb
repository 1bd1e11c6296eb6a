Public Class Form1
    Inherits Form

    Friend SwitchNames(5), IndicatorNames(5), GaugeNames(3), SetpointNames(3) As TextBox
    Friend Switches(5), Indicators(5), GaugeFaces(3) As PictureBox
    Friend Latches(5) As CheckBox
    Friend GaugeReadings(3) As Label
    Friend Setpoints(3) As NumericUpDown
    Friend WSAddress, ProcessorAddress As TextBox
    Friend ConnectButton As Button
    Friend RxLamp, TxLamp As PictureBox

    Public Sub New()
        Text = "Robot panel"
        Icon = My.Resources.applications_24
        ClientSize = New Size(760, 440)
        For i = 0 To 5
            Dim y = 10 + i * 56
            SwitchNames(i) = Bound(New TextBox, "Text", "Switch" & (i + 1), 10, y)
            Switches(i) = Picture(My.Resources.siskswL, 120, y)
            Latches(i) = Bound(New CheckBox With {.Text = "Latch", .AutoSize = True}, "Checked", "Latch" & (i + 1), 160, y)
            IndicatorNames(i) = Bound(New TextBox, "Text", "Indicator" & (i + 1), 240, y)
            Indicators(i) = Picture(My.Resources.off, 350, y)
        Next
        Dim faces = {My.Resources.mph, My.Resources.MQ, My.Resources.mq_gauge, My.Resources.sp2}
        For i = 0 To 3
            Dim x = 400 + (i Mod 2) * 180, y = 10 + (i \ 2) * 140
            GaugeNames(i) = Bound(New TextBox, "Text", "Gauge" & (i + 1), x, y)
            GaugeFaces(i) = Picture(faces(i), x, y + 26)
            GaugeReadings(i) = Place(New Label With {.Text = "--", .AutoSize = True}, x + 104, y + 66)
            SetpointNames(i) = Bound(New TextBox, "Text", "Setpoint" & (i + 1), 400, 290 + i * 28)
            Setpoints(i) = Place(New NumericUpDown With {.Width = 80}, 510, 290 + i * 28)
        Next
        Place(New Label With {.Text = "WS address", .AutoSize = True}, 10, 407)
        WSAddress = Bound(New TextBox With {.Width = 120}, "Text", "WS_Address", 90, 404)
        Place(New Label With {.Text = "Processor", .AutoSize = True}, 220, 407)
        ProcessorAddress = Bound(New TextBox With {.Width = 120}, "Text", "Processor_address", 290, 404)
        ConnectButton = Place(New Button With {.Text = "Connect"}, 420, 402)
        Place(New Label With {.Text = "rx", .AutoSize = True}, 510, 407)
        RxLamp = Picture(My.Resources.off, 530, 402)
        Place(New Label With {.Text = "tx", .AutoSize = True}, 570, 407)
        TxLamp = Picture(My.Resources.off, 590, 402)
    End Sub

    Private Function Place(Of T As Control)(control As T, x As Integer, y As Integer) As T
        control.Location = New Point(x, y)
        Controls.Add(control)
        Return control
    End Function

    Private Function Bound(Of T As Control)(control As T, [property] As String, setting As String, x As Integer, y As Integer) As T
        Place(control, x, y).DataBindings.Add([property], My.Settings, setting, False, DataSourceUpdateMode.OnPropertyChanged)
        Return control
    End Function

    Private Function Picture(image As Image, x As Integer, y As Integer) As PictureBox
        Return Place(New PictureBox With {.Image = image, .SizeMode = PictureBoxSizeMode.AutoSize}, x, y)
    End Function
End Class

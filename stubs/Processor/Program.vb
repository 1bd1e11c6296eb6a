' A plain stand-in for the robot's processor, a device that these machines lack.
' It listens for the panel's datagrams on the host:port given as its argument, prints each one,
' and answers S<n>=v with I<n>=v and P<n>=v with G<n>=v to the sender, until it is stopped.
Module Program
    Sub Main(args As String())
        Dim parts = args(0).Split(":"c)
        Using link As New UdpClient(New IPEndPoint(IPAddress.Parse(parts(0)), CInt(parts(1))))
            Console.WriteLine("Processor stand-in on " & args(0))
            Do
                Dim from As IPEndPoint = Nothing
                Dim message = Encoding.ASCII.GetString(link.Receive(from))
                Console.WriteLine(from.ToString() & " " & message)
                Dim m = Regex.Match(message, "^([SP])(\d+)=(.*)$")
                If m.Success Then
                    Dim answer = Encoding.ASCII.GetBytes(If(m.Groups(1).Value = "S", "I", "G") & m.Groups(2).Value & "=" & m.Groups(3).Value)
                    link.Send(answer, answer.Length, from)
                End If
            Loop
        End Using
    End Sub
End Module

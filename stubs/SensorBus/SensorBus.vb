' STAND-IN, not the real devices: it plays the temperature/humidity sensors on the serial line
' (Modbus RTU slaves, functions 03 and 06) and, with --modem, the Hayes modem in front of them.
'
'   SensorBus PORT [--modem NUMBER] address:temperature:humidity ...
'
' Registers of each sensor: 0 temperature and 1 humidity in tenths, 2 measurement period (ms),
' 3 events, 8 firmware when read, 9 own address when read. The address moves with a write of the
' sensor's own key to 8, then of the new address's key to 9 (key = a + 256 * (255 - a)).

Module SensorBus

    Const Firmware As Integer = 12

    Class Sensor
        Public Addr As Integer
        Public Regs(7) As Integer
        Public KeyOk As Boolean
    End Class

    Private Sensors As New List(Of Sensor)
    Private Port As New IO.Ports.SerialPort

    Sub Main(ByVal args() As String)
        Dim modem As String = Nothing
        Dim i As Integer = 1

        Do While i < args.Length
            If args(i) = "--modem" Then
                modem = args(i + 1)
                i += 1
            Else
                Dim p() As String = args(i).Split(":"c)
                Dim s As New Sensor
                s.Addr = CInt(p(0))
                s.Regs(0) = CInt(Double.Parse(p(1), Globalization.CultureInfo.InvariantCulture) * 10)
                s.Regs(1) = CInt(Double.Parse(p(2), Globalization.CultureInfo.InvariantCulture) * 10)
                Sensors.Add(s)
            End If
            i += 1
        Loop

        Port.PortName = args(0)
        Port.Open()
        Console.WriteLine("SensorBus on " & args(0) & ": sensors " & String.Join(", ", Sensors.Select(Function(s) s.Addr)))

        If modem IsNot Nothing Then
            CommandMode(modem)
        End If

        ' Requests of 03 and 06 are 8 bytes. A bad CRC gets no answer, and what is pending is
        ' dropped: the master sends again only after its timeout.
        Dim pending As New List(Of Byte)
        Dim rd(255) As Byte
        Do
            Dim n As Integer = Port.Read(rd, 0, rd.Length)
            pending.AddRange(rd.Take(n))
            Do While pending.Count >= 8
                Dim frame() As Byte = pending.Take(8).ToArray()
                If Crc(frame, 6) <> frame(6) + 256 * frame(7) Then
                    pending.Clear()
                Else
                    pending.RemoveRange(0, 8)
                    Answer(frame)
                End If
            Loop
        Loop
    End Sub

    ' The modem in command mode: commands end in CR and get no echo. ATD with the number given
    ' gives CONNECT, and from then on the line carries Modbus.
    Private Sub CommandMode(ByVal number As String)
        Dim line As String = ""
        Do
            Dim c As Char = ChrW(Port.ReadByte())
            If c <> vbCr Then
                If c <> vbLf Then line &= c
                Continue Do
            End If

            Dim cmd As String = line.ToUpperInvariant()
            Dim risp As String = "OK"
            line = ""
            If cmd.StartsWith("+++") Then cmd = cmd.Substring(3)

            If Not cmd.StartsWith("AT") Then
                risp = "ERROR"
            ElseIf cmd = "ATI" Then
                risp = "SensorBus modem stand-in" & vbCrLf & vbCrLf & "OK"
            ElseIf cmd.StartsWith("ATS7=") Then
                Dim s As Integer
                If Not Integer.TryParse(cmd.Substring(5), s) OrElse s < 1 OrElse s > 255 Then risp = "ERROR"
            ElseIf cmd.StartsWith("ATD") Then
                risp = If(cmd.Substring(3) = number, "CONNECT", "NO CARRIER")
            End If

            Port.Write(vbCrLf & risp & vbCrLf)
            Console.WriteLine("modem: " & cmd & " -> " & risp.Replace(vbCrLf, " "))
            If risp = "CONNECT" Then Return
        Loop
    End Sub

    Private Sub Answer(ByVal frame() As Byte)
        Dim addr As Integer = frame(0)
        Dim reg As Integer = frame(2) * 256 + frame(3)
        Dim value As Integer = frame(4) * 256 + frame(5)
        Dim targets As List(Of Sensor) = Sensors.Where(Function(x) addr = 0 OrElse x.Addr = addr).ToList()

        If targets.Count = 0 Then Return
        If addr = 0 Then
            ' broadcast: a write goes to every sensor unanswered, a read only a lone sensor answers
            If frame(1) = 6 Then
                targets.ForEach(Sub(x) WriteReg(x, reg, value))
                Return
            End If
            If Sensors.Count <> 1 Then Return
        End If

        Dim s As Sensor = targets(0)
        Dim reply As New List(Of Byte) From {CByte(s.Addr), frame(1)}
        Dim code As Integer = 0

        If frame(1) = 3 Then
            If value < 1 OrElse reg + value > 10 Then
                code = 2
            Else
                reply.Add(CByte(2 * value))
                For r = reg To reg + value - 1
                    Dim v As Integer = If(r = 8, Firmware, If(r = 9, s.Addr, s.Regs(r)))
                    reply.Add(CByte((v >> 8) And 255))
                    reply.Add(CByte(v And 255))
                Next
            End If
        ElseIf frame(1) = 6 Then
            code = WriteReg(s, reg, value)
            reply.AddRange(frame.Skip(2).Take(4))
        Else
            code = 1
        End If

        If code <> 0 Then
            reply = New List(Of Byte) From {reply(0), CByte(frame(1) Or &H80), CByte(code)}
        End If
        Dim crcR As Integer = Crc(reply.ToArray(), reply.Count)
        reply.Add(CByte(crcR And 255))
        reply.Add(CByte(crcR >> 8))
        Port.Write(reply.ToArray(), 0, reply.Count)
    End Sub

    ' Returns 0, or the exception code: 02 for a register outside 0 to 9, 03 for a key that
    ' doesn't fit.
    Private Function WriteReg(ByVal s As Sensor, ByVal reg As Integer, ByVal value As Integer) As Integer
        Select Case reg
            Case 8
                s.KeyOk = (value = Key(s.Addr))
                If Not s.KeyOk Then Return 3
            Case 9
                Dim a As Integer = value And 255
                If Not s.KeyOk OrElse a < 1 OrElse a > 247 OrElse value <> Key(a) Then
                    s.KeyOk = False
                    Return 3
                End If
                Console.WriteLine("sensor " & s.Addr & " moves to address " & a)
                s.Addr = a
                s.KeyOk = False
            Case 0 To 7
                s.Regs(reg) = value
                If reg = 2 OrElse reg = 3 Then Console.WriteLine("sensor " & s.Addr & " register " & reg & " = " & value)
            Case Else
                Return 2
        End Select
        Return 0
    End Function

    Private Function Key(ByVal a As Integer) As Integer
        Return a + 256 * (255 - a)
    End Function

    Private Function Crc(ByVal data() As Byte, ByVal n As Integer) As Integer
        Dim c As Integer = &HFFFF
        For Each b As Byte In data.Take(n)
            c = c Xor b
            For k = 0 To 7
                c = If((c And 1) = 1, (c >> 1) Xor &HA001, c >> 1)
            Next
        Next
        Return c
    End Function

End Module

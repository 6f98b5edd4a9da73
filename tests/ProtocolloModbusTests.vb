''' <summary>
''' The dial-up link and the rules that the window rests on, on the stand-in.
''' </summary>
Public Class ProtocolloModbusTests

    ''' <summary>
    ''' Connect dials only for cmModem, so the number and timeout go unused here; the assert fails
    ''' the test at this point if the port won't open.
    ''' </summary>
    Private Function OpenLine(ByVal port As String) As ProtocolloModbus
        Dim pm As New ProtocolloModbus
        pm.SerialPort = port
        Assert.Equal(OrionBoardStatus.obsOk, pm.Connect(ProtocolloModbus.ConnectMode.cmLocal, "", 0))
        Return pm
    End Function

    <Fact>
    Public Sub DialUpThenReadOverTheCall()
        Using bench As New Bench(8, "--modem", "5551234", "1:24.5:55.0")
            Dim pm As New ProtocolloModbus
            Dim rw(64) As Byte
            pm.SerialPort = "COM8"
            Assert.Equal(OrionBoardStatus.obsOk, pm.Connect(ProtocolloModbus.ConnectMode.cmModem, "5551234", 0))
            ' SensorBus's log arrives through asynchronously read output, hence the wait.
            Assert.True(Bench.Pump(Function() bench.Printed("ATD5551234 -> CONNECT")))
            ' After CONNECT, SensorBus leaves command mode and the same port carries Modbus.
            Assert.Equal(OrionBoardStatus.obsOk, pm.ReadHoldingRegister(1, 0, 2, rw))
            ' Address 1, function 3, byte count 4, then 245 as 0, 245 and 550 as 2, 38, high byte
            ' first; the CRC follows at 7 and 8.
            Assert.Equal(New Byte() {1, 3, 4, 0, 245, 2, 38}, rw.Take(7).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ModemCodesAndFailedDialGiveObsError()
        Using bench As New Bench(9, "--modem", "5551234", "1:24.5:55.0")
            Dim port As New IO.Ports.SerialPort("COM9")
            Dim modem As New ModemCtrl
            port.Open()
            modem.Port = port
            Assert.Equal(1, modem.InitModem(""))
            ' 000 is not the number SensorBus was started with, so ATD gets NO CARRIER.
            Assert.Equal(-4, modem.CallModem("000", 0))
            Assert.Equal(-10, modem.CallModem("5551234", 300))
            port.Close()

            Dim pm As New ProtocolloModbus
            Dim rw(64) As Byte
            pm.SerialPort = "COM9"
            Assert.Equal(OrionBoardStatus.obsError, pm.Connect(ProtocolloModbus.ConnectMode.cmModem, "000", 0))
            ' Connect returned obsError with the port closed, and Transazione gives obsError on a
            ' closed port before sending.
            Assert.Equal(OrionBoardStatus.obsError, pm.ReadHoldingRegister(1, 0, 2, rw))
        End Using
    End Sub

    ''' <summary>
    ''' Runs code with Mono's csharp on the program, its clock started at 23:59:58 by faketime,
    ''' and gives what it printed; nothing when it had not ended after 15 seconds.
    ''' </summary>
    Private Function BeforeMidnight(ByVal code As String) As String
        ' timeout kills the child after 15 seconds, faketime sets its clock, csharp references the
        ' program and evaluates code; code sits inside single quotes, so it must contain none.
        Dim psi As New ProcessStartInfo("timeout", "15 faketime -f ""@2026-12-15 23:59:58"" csharp -r:" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WindowsApplication1.exe") & " -e '" & code & "'")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using child As Process = Process.Start(psi)
            ' Reading to the end before WaitForExit keeps the child from blocking on a full output
            ' pipe.
            Dim printed As String = child.StandardOutput.ReadToEnd()
            child.WaitForExit()
            Return printed.Trim()
        End Using
    End Function

    <Fact>
    Public Sub ModemWaitsEndAcrossMidnight()
        ' With no arguments no SensorBus starts: the link exists but nothing answers on it.
        Using bench As New Bench(12)
            ' The clock starts two seconds before midnight, so the wait crosses the day change and
            ' must still end within 15 seconds for done to print.
            Assert.Equal("done", BeforeMidnight("new WindowsApplication1.ModemCtrl().U_Delay(4); print(""done"");"))
            ' nothing answers on the line: the command times out
            Assert.Equal("-1", BeforeMidnight("var p = new System.IO.Ports.SerialPort(""COM12""); p.Open(); var m = new WindowsApplication1.ModemCtrl(); var r = """"; m.Port = p; print(m.SendModemCmd(""AT"", new[] {""OK""}, 1, 4, ref r));"))
        End Using
    End Sub

    <Fact>
    Public Sub ExceptionReplyGivesNakAndSilenceGivesError()
        Using bench As New Bench(10, "1:24.5:55.0", "2:20.0:50.0")
            Dim pm As ProtocolloModbus = OpenLine("COM10")
            Dim rw(64) As Byte
            ' 8 + 5 = 13 exceeds SensorBus's ten registers, so it replies exception 2 in 5 bytes,
            ' 1, 0x83, 2 and the CRC; Transazione cuts nRisp to 5 on bit 0x80 and returns obsNak.
            Assert.Equal(OrionBoardStatus.obsNak, pm.ReadHoldingRegister(1, 8, 5, rw))
            ' The key of address 1 is 65025; 1234 differs, so exception 3.
            Assert.Equal(OrionBoardStatus.obsNak, pm.WriteSingleRegister(1, 8, 1234))
            ' No sensor 3: the Read times out after TimeOutRisp and the exception becomes
            ' obsError.
            Assert.Equal(OrionBoardStatus.obsError, pm.ReadHoldingRegister(3, 0, 2, rw))

            ' a broadcast write reaches every sensor and waits for no reply
            Assert.Equal(OrionBoardStatus.obsOk, pm.WriteSingleRegister(0, 2, 500))
            ' Nothing replies, so only SensorBus's printed lines show both sensors took the write.
            Assert.True(Bench.Pump(Function() bench.Printed("sensor 1 register 2 = 500") AndAlso bench.Printed("sensor 2 register 2 = 500")))
        End Using
    End Sub

    <Fact>
    Public Sub BadCrcGivesError()
        Using bench As New Bench(11)
            Dim pm As ProtocolloModbus = OpenLine("COM11")
            ' No SensorBus runs on this bench, so the test plays the sensor on the pair's other
            ' end.
            Dim sensor As New IO.Ports.SerialPort("SENSORS11")
            Dim rw(64) As Byte
            sensor.Open()
            ' the other end answers the read with a whole frame whose CRC is wrong
            Dim reply = Threading.Tasks.Task.Run(Sub()
                                                     Dim rq(7) As Byte
                                                     Dim n As Integer = 0
                                                     ' Read may return fewer bytes than asked, so it
                                                     ' loops until the 8 byte request is in.
                                                     Do While n < 8
                                                         n += sensor.Read(rq, n, 8 - n)
                                                     Loop
                                                     ' The right reply with CRC 0, 0; its 9 bytes equal 5
                                                     ' + 2 * 2, so the whole frame is read before the
                                                     ' check fails.
                                                     sensor.Write(New Byte() {1, 3, 4, 0, 245, 2, 38, 0, 0}, 0, 9)
                                                 End Sub)
            Assert.Equal(OrionBoardStatus.obsError, pm.ReadHoldingRegister(1, 0, 2, rw))
            reply.Wait()
            ' The received bytes stay in the buffer even when the result is obsError.
            Assert.Equal(CByte(245), rw(4))
            sensor.Close()
        End Using
    End Sub

    <Fact>
    Public Sub UnopenablePortGivesErrorWithoutException()
        Dim pm As New ProtocolloModbus
        Dim rw(64) As Byte
        pm.SerialPort = "COM97"
        ' No Bench makes COM97, so Open throws inside Connect, which returns obsError instead.
        Assert.Equal(OrionBoardStatus.obsError, pm.Connect(ProtocolloModbus.ConnectMode.cmLocal, "", 0))
        ' The port stayed closed, so both calls stop at Transazione's open check.
        Assert.Equal(OrionBoardStatus.obsError, pm.ReadHoldingRegister(1, 0, 2, rw))
        Assert.Equal(OrionBoardStatus.obsError, pm.WriteSingleRegister(1, 2, 200))
    End Sub

End Class

''' <summary>
''' Polls Modbus devices over a serial port and shows their readings, and lets the user configure a
''' device and change its address. Button2 opens the port and starts Timer1. Each tick reads two
''' holding registers from the address in MbAddr, from fixed addresses 55 and 110, and from
''' addresses 1 to ScanNo through ScanSens, each behind its own check box or count. Button1 and
''' Button3 write single registers to the shown device through the same ProtocolloModbus instance.
''' </summary>
Public Class Form1
    Private PM As ProtocolloModbus
    Private Property rwBox As Object

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PM = New ProtocolloModbus
        ' The timer stays off until Button2 has opened the port, so no tick reads from an
        ' unconnected link.
        Timer1.Enabled = False
        Timer1.Interval = 50
        BaudRate.SelectedIndex = 0      ' default baudrate = 19200
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer is stopped for the whole tick and restarted at the end, so slow serial reads
        ' can't let a new tick start before this one ends.
        Timer1.Stop()

        Dim rw(64) As Byte
        Dim n As Integer

        ' CheckState is read as a Boolean, so both Checked and Indeterminate enable this read.
        If CheckBox1.CheckState Then
            If PM.ReadHoldingRegister(Val(MbAddr.Text), 0, 2, rw) = OrionBoardStatus.obsOk Then
                ' Each register comes back as two bytes, high byte first, at rw(3..4) and
                ' rw(5..6), and is shown divided by ten: bytes 0 and 250 give 250, displayed as
                ' 25.
                Dim d As Double = rw(3) * 256 + rw(4)
                d /= 10
                TBox.Text = Str(d)
                d = rw(5) * 256 + rw(6)
                d /= 10
                RBox.Text = Str(d)
                ' test per la leggibilità di fw e rev
                If PM.ReadHoldingRegister(Val(MbAddr.Text), 8, 2, rw) = OrionBoardStatus.obsOk Then
                    d = rw(3) * 256 + rw(4)
                    fwbox.Text = Str(d)
                    d = rw(5) * 256 + rw(6)
                    rvbox.Text = Str(d)
                Else
                    fwbox.Text = "ERR"
                    rvbox.Text = "ERR"
                End If
            Else
                TBox.Text = "ERR"
                RBox.Text = "ERR"
            End If
        End If

        If CheckBox2.CheckState Then
            If PM.ReadHoldingRegister(55, 0, 2, rw) = OrionBoardStatus.obsOk Then
                Dim d As Double = rw(3) * 256 + rw(4)
                d /= 10
                t55.Text = Str(d)
                d = rw(5) * 256 + rw(6)
                d /= 10
                rh55.Text = Str(d)
            Else
                t55.Text = "ERR"
                rh55.Text = "ERR"
            End If
        End If

        If CheckBox3.CheckState Then
            If PM.ReadHoldingRegister(110, 0, 2, rw) = OrionBoardStatus.obsOk Then
                Dim d As Double = rw(3) * 256 + rw(4)
                d /= 10
                taa.Text = Str(d)
                d = rw(5) * 256 + rw(6)
                d /= 10
                rhaa.Text = Str(d)
            Else
                taa.Text = "ERR"
                rhaa.Text = "ERR"
            End If
        End If

        ' lettura generica: edit in T1/R1 .. T20/R20 test
        n = Val(ScanNo.Text)
        ' Val(ScanNo.Text) is 0 for text that isn't a number, so no sensor is scanned; values
        ' above 20 scan only the twenty fixed boxes.
        If 1 <= n Then ScanSens(1, T1, R1)
        If 2 <= n Then ScanSens(2, T2, R2)
        If 3 <= n Then ScanSens(3, T3, R3)
        If 4 <= n Then ScanSens(4, T4, R4)
        If 5 <= n Then ScanSens(5, T5, R5)
        If 6 <= n Then ScanSens(6, T6, R6)
        If 7 <= n Then ScanSens(7, T7, R7)
        If 8 <= n Then ScanSens(8, T8, R8)
        If 9 <= n Then ScanSens(9, T9, R9)
        If 10 <= n Then ScanSens(10, T10, R10)
        If 11 <= n Then ScanSens(11, t11, R11)
        If 12 <= n Then ScanSens(12, t12, R12)
        If 13 <= n Then ScanSens(13, t13, R13)
        If 14 <= n Then ScanSens(14, t14, R14)
        If 15 <= n Then ScanSens(15, t15, R15)
        If 16 <= n Then ScanSens(16, t16, R16)
        If 17 <= n Then ScanSens(17, t17, R17)
        If 18 <= n Then ScanSens(18, t18, R18)
        If 19 <= n Then ScanSens(19, t19, R19)
        If 20 <= n Then ScanSens(20, t20, R20)

        Timer1.Start()

    End Sub

    ''' <summary>
    ''' Reads registers 0 and 1 from Modbus address rcpt and shows them, scaled by ten, in the given
    ''' boxes, or "ERR" in both if the read fails.
    ''' </summary>
    Private Sub ScanSens(rcpt As Integer, tbox As TextBox, rbox As TextBox)
        Dim rw(64) As Byte
        If PM.ReadHoldingRegister(rcpt, 0, 2, rw) = OrionBoardStatus.obsOk Then
            Dim d1 As Double = rw(3) * 256 + rw(4)
            d1 /= 10
            tbox.Text = Str(d1)
            d1 = rw(5) * 256 + rw(6)
            d1 /= 10
            rbox.Text = Str(d1)
        Else
            tbox.Text = "ERR"
            rbox.Text = "ERR"
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        PM.WriteSingleRegister(Val(MbAddr.Text), 3, 0)      ' svuoto il registro eventi
        PM.WriteSingleRegister(Val(MbAddr.Text), 2, 200)    ' misurazione continua ogni 200ms  
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        PM.SerialPort = "COM" + COMN.Text
        PM.Connect(ProtocolloModbus.ConnectMode.cmLocal, "", 0)
        If BaudRate.SelectedIndex = 0 Then
            PM.BaudRate = 19200
        Else
            PM.BaudRate = 9600
        End If
        Timer1.Enabled = True
        Timer1.Interval = 50
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim dev As UInt16
        Dim newdev As UInt16
        Dim statoTimer As Boolean

        ' salvo lo stato per ripristinarlo alla fine.
        statoTimer = Timer1.Enabled
        ' Blocco l'accesso al dispositivo disattivandolo per un breve periodo.
        Timer1.Enabled = False
        ' The pause gives the link time to go idle before the address registers are written.
        System.Threading.Thread.Sleep(500)
        ' ripulisco l'eeprom da eventuali byte diversi *leggendo destra->sinistra.
        dev = (Val(rvbox.Text) Or (Not Val(rvbox.Text) And 255) * 256)
        newdev = (Val(NewRcpt.Text) Or (Not Val(NewRcpt.Text) And 255) * 256)
        ' assegno il nuovo indirizzo modbus scrivendo l'indirizzo su IndirizzoModbus e quello nuovo in NuovoIndirizzo, il tutto confermando.
        PM.WriteSingleRegister(Val(rvbox.Text), 8, dev)
        PM.WriteSingleRegister(Val(rvbox.Text), 9, newdev)
        ' Moves the suggested address up by one for the next device.
        NewRcpt.Text = Val(NewRcpt.Text) + 1
        ' riabilito il device
        Timer1.Enabled = statoTimer
        ' e via!
    End Sub
End Class

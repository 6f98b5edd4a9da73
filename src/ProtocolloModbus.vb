''' <summary>
''' Modbus RTU master on the serial line: function 03 (read holding registers) and 06 (write
''' single register), each frame closed by the CRC-16, low byte first. Line faults come back as
''' OrionBoardStatus codes, never as exceptions.
''' </summary>
Public Class ProtocolloModbus

    Public Enum ConnectMode
        cmLocal = 0
        cmModem = 1
    End Enum

    Private _Port As New IO.Ports.SerialPort
    Private _SerialPort As String = ""
    Private _BaudRate As Integer = 19200

    Const TimeOutRisp As Integer = 300          'timeout di risposta in ms

    Public Property SerialPort() As String
        Get
            Return _SerialPort
        End Get
        Set(ByVal value As String)
            _SerialPort = value
        End Set
    End Property

    ''' <summary>
    ''' The form sets it after Connect, so it applies to the open port at once.
    ''' </summary>
    Public Property BaudRate() As Integer
        Get
            Return _BaudRate
        End Get
        Set(ByVal value As Integer)
            _BaudRate = value
            _Port.BaudRate = value
        End Set
    End Property

    ''' <summary>
    ''' Opens SerialPort at BaudRate, 8N1, closing first a port that was open. For cmModem it
    ''' then dials Num_To_Call through ModemCtrl (TimeoutCall 0 means its default). Returns
    ''' obsOk, or obsError with the port closed.
    ''' </summary>
    Public Function Connect(ByVal mode As ConnectMode, ByVal Num_To_Call As String, ByVal TimeoutCall As Integer) As OrionBoardStatus

        If _Port.IsOpen Then
            _Port.Close()
        End If

        Try
            _Port.PortName = _SerialPort
            _Port.BaudRate = _BaudRate
            _Port.DataBits = 8
            _Port.Parity = IO.Ports.Parity.None
            _Port.StopBits = IO.Ports.StopBits.One
            _Port.ReadTimeout = TimeOutRisp
            _Port.Open()
        Catch ex As Exception
            Return OrionBoardStatus.obsError
        End Try

        If mode = ConnectMode.cmModem Then
            Dim modem As New ModemCtrl
            modem.Port = _Port
            If modem.InitModem("") <> 1 OrElse modem.CallModem(Num_To_Call, TimeoutCall) <> 1 Then
                _Port.Close()
                Return OrionBoardStatus.obsError
            End If
        End If

        Return OrionBoardStatus.obsOk

    End Function

    ''' <summary>
    ''' Function 03: the reply frame lands in buffer from index 0 (address, function, byte count,
    ''' then each register high byte first).
    ''' </summary>
    Public Function ReadHoldingRegister(ByVal Addr As Integer, ByVal FirstReg As Integer, ByVal NReg As Integer, ByVal buffer() As Byte) As OrionBoardStatus

        Dim tx() As Byte = {Addr, 3, FirstReg \ 256, FirstReg And 255, NReg \ 256, NReg And 255, 0, 0}

        Return Transazione(tx, 5 + 2 * NReg, buffer)

    End Function

    ''' <summary>
    ''' Function 06: the reply echoes the request. Address 0 is broadcast, which no sensor
    ''' answers, so no reply is awaited.
    ''' </summary>
    Public Function WriteSingleRegister(ByVal Addr As Integer, ByVal Reg As Integer, ByVal Value As UInt16) As OrionBoardStatus

        Dim tx() As Byte = {Addr, 6, Reg \ 256, Reg And 255, Value \ 256, Value And 255, 0, 0}
        Dim rx(7) As Byte

        If Addr = 0 Then
            Return Transazione(tx, 0, rx)
        End If
        Return Transazione(tx, 8, rx)

    End Function

    ''' <summary>
    ''' Sends the 8 byte request with its CRC and reads the reply into rx: nRisp bytes, or 5 for
    ''' an exception reply (function code + 0x80), which gives obsNak. No reply within
    ''' TimeOutRisp, a bad CRC or a closed port give obsError.
    ''' </summary>
    Private Function Transazione(ByVal tx() As Byte, ByVal nRisp As Integer, ByVal rx() As Byte) As OrionBoardStatus

        Dim crc As Integer
        Dim n As Integer

        If Not _Port.IsOpen Then
            Return OrionBoardStatus.obsError
        End If

        crc = CRC16(tx, 6)
        tx(6) = crc And 255
        tx(7) = crc \ 256

        Try
            ' scarto i residui di risposte precedenti
            _Port.DiscardInBuffer()
            _Port.Write(tx, 0, 8)
            If nRisp = 0 Then
                Return OrionBoardStatus.obsOk
            End If

            n = 0
            Do While n < nRisp
                n += _Port.Read(rx, n, nRisp - n)
                If n >= 2 AndAlso (rx(1) And &H80) <> 0 Then
                    nRisp = 5
                End If
            Loop
        Catch ex As Exception
            Return OrionBoardStatus.obsError        'timeout
        End Try

        crc = CRC16(rx, nRisp - 2)
        If rx(nRisp - 2) <> (crc And 255) Or rx(nRisp - 1) <> crc \ 256 Then
            Return OrionBoardStatus.obsError
        End If
        If (rx(1) And &H80) <> 0 Then
            Return OrionBoardStatus.obsNak
        End If

        Return OrionBoardStatus.obsOk

    End Function

    ''' <summary>
    ''' CRC-16 of Modbus RTU (start FFFF, polynomial A001) over the first n bytes.
    ''' </summary>
    Private Function CRC16(ByVal frame() As Byte, ByVal n As Integer) As Integer

        Dim crc As Integer = &HFFFF

        For i = 0 To n - 1
            crc = crc Xor frame(i)
            For j = 1 To 8
                If (crc And 1) <> 0 Then
                    crc = (crc >> 1) Xor &HA001
                Else
                    crc = crc >> 1
                End If
            Next
        Next

        Return crc

    End Function

End Class

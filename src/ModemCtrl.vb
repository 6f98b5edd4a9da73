''' <summary>
''' Drives a modem over a serial port with AT commands. Each exchange goes through SendModemCmd,
''' which writes a command and then polls the port, adding to the reply text until an expected reply
''' appears or a deadline passes. ResetModem, HangUp and InitModem chain these exchanges to bring
''' the modem to a known state, and CallModem then dials. Port must be set before any call. Every
''' wait pumps application messages, so event handlers can run while a command is pending.
''' </summary>
Public Class ModemCtrl

    Private WithEvents _Port As IO.Ports.SerialPort
    Public Property Port() As IO.Ports.SerialPort
        Get
            Return _Port
        End Get
        Set(ByVal value As IO.Ports.SerialPort)
            _Port = value
        End Set
    End Property

    Const numParModem_Cons As Integer = 20      'numero parametri modem
    Const TimeOutModem As Integer = 5           'timeout di risposta
    Const TimeOutCall_Cons As Integer = 60      'timeout di risposta in connessione
    Const retryLive As Integer = 3              'tentativi consecutivi


    Public Function TxSend(ByVal txttosend As String) As Integer

        _Port.Write(txttosend)

        Return 1
    End Function

    Public Function RxGet(ByRef txtofrisp As String) As Integer

        ' Mono's ReadExisting waits ReadTimeout for a byte and then throws, so only what has come
        ' is read.
        If _Port.BytesToRead > 0 Then
            txtofrisp = _Port.ReadExisting
        End If

        Return 1
    End Function


    ''' <summary>
    ''' Returns the index in RispArray of the first expected reply found, or -1 on timeout, and Risp
    ''' receives all text read. Entries are checked in array order, so an earlier entry wins even if
    ''' a later one arrived first: with "ERROR" before "OK", a reply holding both gives 0.
    ''' </summary>
    Public Function SendModemCmd(ByVal txttosend As String, _
                                 ByVal RispArray() As String, _
                                 ByVal nRisp As Integer, _
                                 ByVal TimeoutRisp As Single, _
                                 ByRef Risp As String _
                                 ) As Integer


        Dim Rspstop As Boolean
        Dim rsp As Integer
        Dim sTemp As String
        Dim TimeoutCheck As Date
        Dim actual_Risp As Integer

        Rspstop = False
        Risp = ""

        If TimeoutRisp = 0 Then
            TimeoutRisp = TimeOutModem
        End If

        rsp = TxSend(txttosend)

        If rsp < 1 Then
            Return rsp
        End If

        TimeoutCheck = Date.UtcNow.AddSeconds(TimeoutRisp)
        Do
            Call My.Application.DoEvents() 'per permettere lo scarico dei Messaggi 
            sTemp = ""

            rsp = RxGet(sTemp)

            If rsp < 1 Then
                Return rsp
            End If

            ' Text is appended, not replaced, so a reply split across several reads still matches
            ' as a whole.
            Risp = Risp & sTemp

'ESCE SE TROVA QUALCUNA DELLE RISPOSTE CERCATE 
            For i = 0 To nRisp - 1
                If InStr(1, Risp, RispArray(i)) > 0 Then
                    Rspstop = True
                    actual_Risp = i
                    Exit For
                End If
            Next

        Loop Until (TimeoutCheck < Date.UtcNow Or Rspstop)

        If Rspstop = True Then
            rsp = actual_Risp
        Else
            rsp = -1                        'timeout
        End If


        Return rsp


    End Function

    ''' <summary>
    ''' Waits for ERROR or OK, so the result is 1 for OK, 0 for ERROR and -1 on timeout.
    ''' </summary>
    Private Function SendOKOrError(ByVal txttosend As String, ByVal TimeoutRisp As Single, ByRef Risp As String) As Integer

        Dim risparray(2) As String

        risparray(0) = "ERROR"
        risparray(1) = "OK"

        Return (SendModemCmd(txttosend, risparray, 2, 0, Risp))


    End Function


    ''' <summary>
    ''' Sends "AT" up to retry times, or retryLive times when retry is 0, and returns 1 on the first
    ''' OK. Otherwise it returns the last result.
    ''' </summary>
    Private Function ModemIsLive(ByVal retry As Integer) As Integer

        Dim i As Integer
        Dim rsp As Integer

        If retry = 0 Then
            retry = retryLive
        End If

        For i = 1 To retry
            rsp = SendOKOrError("AT" & vbCr, 1, "")
            If rsp = 1 Then
                Return 1
            Else
                ModemIsLive = rsp
            End If
        Next

    End Function

    ''' <summary>
    ''' Escalates until the modem answers. It first checks with "AT", then sends "+++AT" twice, then
    ''' sends a bare "+++" twice, each after a 2-second pause. Last, it drops DTR for 3 seconds.
    ''' Returns 1 as soon as a step gets OK, or -2 if the final check still fails.
    ''' </summary>
    Private Function ResetModem() As Integer
        Dim i As Integer
        Dim rsp As Integer

        'invia "+++ATH" per resettare il modem se e' in comunicazione oppure passa il
        'controllo al modem se e' in  pronto.
        'Viene utilizzato anche per verificare la presenza del modem spento

        If ModemIsLive(retryLive) = 1 Then
            ResetModem = 1
            Exit Function
        End If

        'mando "+++AT" dopo di che aspetto (x piu' di 1 secondo l'"OK")
        'Ovviamente se il modem e' in conversazione, aspetto il TimeOut
        'che poi mi verra' notificato.

        For i = 1 To 2
            rsp = SendOKOrError("+++AT" & vbCr, 0, "")
            If rsp = 1 Then
                Return rsp
            End If
        Next

        For i = 1 To 2
            U_Delay(2)
            rsp = SendOKOrError("+++", 2, "")
            If rsp = 1 Then
                Return 1
            End If
        Next

        _Port.DtrEnable = False
        U_Delay(3)
        _Port.DtrEnable = True

        If ModemIsLive(retryLive) = 1 Then
            Return 1
        Else
            Return -2
        End If

    End Function

    ''' <summary>
    ''' Busy-waits r seconds while pumping messages, so other handlers may run during the delay.
    ''' </summary>
    Public Sub U_Delay(ByVal r As Single)
        Dim endtime As Date

        endtime = Date.UtcNow.AddSeconds(r)
        Do
            Call My.Application.DoEvents()
        Loop Until (Date.UtcNow > endtime)
    End Sub


    Private Function HangUp() As Integer

        Dim rsp As Integer

        rsp = SendOKOrError("ATH" & vbCr, 0, "")

        If rsp = 1 Then
            Return 1
        Else
            Return rsp
        End If

    End Function

    ''' <summary>
    ''' Returns a distinct code for the first step that fails: -6 for reset, -5 for hang-up, -4 for
    ''' ATZ, -3 for ATE0. A failure on Commands(j) returns -(j + 100), so index 0 gives -100.
    ''' Returns 1 when all steps succeed.
    ''' </summary>
    Public Function InitModem(ByRef modemn As String) As Integer

        Dim Commands(numParModem_Cons) As String
        Dim n As Integer
        Dim j As Integer
        Dim rsp As Integer

        If ResetModem() <= 0 Then
            Return -6
        End If
        If HangUp() <= 0 Then
            Return -5
        End If

        If SendOKOrError("ATZ" & vbCr, 0, "") <> 1 Then
            Return -4
        End If

        If SendOKOrError("ATE0" & vbCr, 0, "") <> 1 Then
            Return -3
        End If

        ' An empty modemn receives the ATI reply through the ByRef Risp chain, and LineStrip then
        ' cuts it to its first line.
        If modemn = "" Then
            If SendOKOrError("ATI" & vbCr, 0, modemn) <> 1 Then
                InitModem = -200
                modemn = ""
            End If
        End If

        modemn = LineStrip(modemn)


        n = 1

        Commands(0) = "ATZ"


        If n < 0 Then
            Return n
        End If

        rsp = 1
        For j = 0 To n - 1
            If SendOKOrError(Commands(j) & vbCr, 0, "") <> 1 Then
                Return 0 - (j + 100)
            End If
        Next


        Return rsp

    End Function

    ''' <summary>
    ''' Drops leading CR and LF characters and returns the text up to the next CR, or all of it when
    ''' there is none.
    ''' </summary>
    Private Function LineStrip(ByVal a As String) As String
        Dim myPos As Integer

        StripCRLF(a)
        myPos = InStr(1, a, vbCr)
        If myPos > 0 Then
            LineStrip = Mid(a, 1, myPos - 1)
            a = Mid(a, myPos + 1)
            StripCRLF(a)
        Else
            LineStrip = a
            a = ""
        End If

    End Function

    Private Sub StripCRLF(ByRef a As String)


        While a <> ""
            If Left(a, 1) = vbLf Or Left(a, 1) = vbCr Then
                a = Mid(a, 2)
            Else
                Exit While
            End If
        End While

    End Sub


    ''' <summary>
    ''' Maps the dial reply to a result: CONNECT gives 1, ERROR 0 and timeout -1. BUSY, NO CARRIER,
    ''' NO DIALTONE and NO ANSWER give minus their index, -3 to -6.
    ''' </summary>
    Public Function CallModem(ByVal Num_To_Call As String _
                              , ByVal TimeoutCall As Integer) As Integer
        Dim rsp As Integer
        Dim Risp(10) As String

        If TimeoutCall = 0 Then
            TimeoutCall = TimeOutCall_Cons
        End If

        Risp(0) = "ERROR"
        Risp(1) = "CONNECT"
        Risp(2) = "RING"
        Risp(3) = "BUSY"
        Risp(4) = "NO CARRIER"
        Risp(5) = "NO DIALTONE"
        Risp(6) = "NO ANSWER"

        ' S7 sets how many seconds the modem waits for carrier. The wait for the dial reply is
        ' TimeOutModem seconds longer, so that the modem's own code comes first.
        rsp = SendOKOrError("ATS7=" & TimeoutCall & vbCr, 0, "")

        If rsp < 1 Then
            Return -10
        End If

        ' For example, a TimeoutCall of 0 becomes 60, so the reply wait is 65 seconds.
        rsp = SendModemCmd("ATD" & Num_To_Call & vbCr, Risp, 7, TimeoutCall + TimeOutModem, "")

        If rsp = 1 Then
            CallModem = 1
        End If
        If rsp = -1 Then
            CallModem = -1    'commessaggio TimeOut richiesto
        End If
        If rsp = 0 Then
            CallModem = 0
        End If
        If rsp > 2 And rsp < 7 Then
            CallModem = 0 - rsp
        End If

    End Function


End Class

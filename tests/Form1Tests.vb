''' <summary>
''' What the window does, through Form1 as the program shows it, on the sensor-line stand-in.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' Each Bench links COM(n) in the working directory, so the tests set COMN to their bench's n
    ''' and click Button2; a number no Bench uses leaves the form on a port that cannot open.
    ''' </summary>
    Private Function OpenForm(ByVal comN As Integer) As Form1
        Dim f As New Form1
        f.Show()
        f.COMN.Text = comN
        f.Button2.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub StartShowsWindowAndClosingSavesSettings()
        Dim saved As Boolean = False
        Dim title As String = Nothing
        Dim baud As String = Nothing
        ' The test expects closing the window to raise SettingsSaving.
        AddHandler WindowsApplication1.My.MySettings.Default.SettingsSaving, Sub() saved = True
        Dim closer As EventHandler = Sub()
                                         ' Idle fires again and again; once title is set the
                                         ' handler returns, so the form is read and closed only
                                         ' once.
                                         If Application.OpenForms.Count = 0 OrElse title IsNot Nothing Then Return
                                         Dim f As Form1 = Application.OpenForms(0)
                                         title = f.Text
                                         baud = f.BaudRate.Text
                                         f.Close()
                                     End Sub
        AddHandler Application.Idle, closer
        Try
            ' Main runs the message loop and returns only after the closer has closed the form.
            WindowsApplication1.My.MyApplication.Main({})
        Finally
            RemoveHandler Application.Idle, closer
        End Try

        Assert.Equal("Test Sensori Modbus", title)
        Assert.Equal("19200 (default)", baud)
        Assert.True(saved)
        Assert.Equal(0, Application.OpenForms.Count)
    End Sub

    <Fact>
    Public Sub OpenLineReadsAt9600AndUnopenablePortGivesErr()
        Using bench As New Bench(2, "1:24.5:55.0")
            ' No Bench creates COM92, so both readings are expected to be ERR until the form is
            ' moved to bench 2's COM2.
            Dim f As Form1 = OpenForm(92)
            f.MbAddr.Text = "1"
            f.CheckBox1.Checked = True
            Assert.True(Bench.Pump(Function() f.TBox.Text = "ERR" AndAlso f.RBox.Text = "ERR"))

            f.BaudRate.SelectedIndex = 1
            f.COMN.Text = "2"
            f.Button2.PerformClick()
            ' SensorBus holds 24.5 and 55.0 as 245 and 550 tenths; the form is expected to show
            ' them with a leading space and no trailing zero, as " 55".
            Assert.True(Bench.Pump(Function() f.TBox.Text = " 24.5" AndAlso f.RBox.Text = " 55"))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ReadOneSensorShowsFirmwareAndAddressOrErr()
        Using bench As New Bench(3, "9:21.5:40.0")
            Dim f As Form1 = OpenForm(3)
            ' SensorBus answers a broadcast read only when it plays a single sensor, so sensor 9
            ' replies, with its own address from register 9 and firmware 12 from register 8.
            f.MbAddr.Text = "0"
            f.CheckBox1.Checked = True
            Assert.True(Bench.Pump(Function() f.rvbox.Text = " 9"))
            Assert.Equal(" 21.5", f.TBox.Text)
            Assert.Equal(" 40", f.RBox.Text)
            Assert.Equal(" 12", f.fwbox.Text)

            f.MbAddr.Text = "3"
            ' No sensor has address 3, so SensorBus stays silent.
            Assert.True(Bench.Pump(Function() f.TBox.Text = "ERR" AndAlso f.RBox.Text = "ERR"))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub WatchSensors55And110()
        Using bench As New Bench(4, "55:19.0:60.5")
            Dim f As Form1 = OpenForm(4)
            ' Only sensor 55 is on this bench, so the second pair of boxes is expected to fall to
            ' ERR.
            f.CheckBox2.Checked = True
            f.CheckBox3.Checked = True
            Assert.True(Bench.Pump(Function() f.t55.Text = " 19" AndAlso f.rh55.Text = " 60.5"))
            Assert.True(Bench.Pump(Function() f.taa.Text = "ERR" AndAlso f.rhaa.Text = "ERR"))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ScanFillsAddressesOneToN()
        Using bench As New Bench(5, "1:20.0:30.0", "3:23.4:45.6")
            Dim f As Form1 = OpenForm(5)
            f.ScanNo.Text = "3"
            ' Address 2 has no sensor and 4 lies past ScanNo, hence the ERR and the empty text
            ' asserted below.
            Assert.True(Bench.Pump(Function() f.T3.Text = " 23.4"))
            Assert.Equal(" 20", f.T1.Text)
            Assert.Equal(" 30", f.R1.Text)
            Assert.Equal("ERR", f.T2.Text)
            Assert.Equal(" 45.6", f.R3.Text)
            Assert.Equal("", f.T4.Text)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Button1StartsContinuousMeasurement()
        Using bench As New Bench(6, "5:20.0:30.0")
            Dim f As Form1 = OpenForm(6)
            f.MbAddr.Text = "5"
            f.Button1.PerformClick()
            ' SensorBus prints a line only for writes to register 2 or 3, which is how the test
            ' sees that Button1 wrote 200 and 0 to sensor 5.
            Assert.True(Bench.Pump(Function() bench.Printed("sensor 5 register 2 = 200")))
            Assert.True(bench.Printed("sensor 5 register 3 = 0"))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Button3MovesSensorToNewAddress()
        Using bench As New Bench(7, "1:24.5:55.0")
            Dim f As Form1 = OpenForm(7)
            f.MbAddr.Text = "0"
            f.CheckBox1.Checked = True
            Assert.True(Bench.Pump(Function() f.rvbox.Text = " 1"))

            f.NewRcpt.Text = "7"
            ' SensorBus moves a sensor only after register 8 gets its current key and register 9
            ' the new one: for 1 to 7, 1 + 256 * 254 = 65025, then 7 + 256 * 248 = 63495.
            f.Button3.PerformClick()
            ' Checked at once, before any reply is pumped.
            Assert.Equal("8", f.NewRcpt.Text)
            Assert.True(Bench.Pump(Function() bench.Printed("sensor 1 moves to address 7")))

            f.MbAddr.Text = "7"
            Assert.True(Bench.Pump(Function() f.rvbox.Text = " 7" AndAlso f.TBox.Text = " 24.5"))
            f.Close()
        End Using
    End Sub

End Class

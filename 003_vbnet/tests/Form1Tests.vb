' Form1 shown under Xvfb and clicked as a user would, with the message loop running between
' clicks; its control reaches the drive's stand-in from stubs/.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own fresh form, and
    ''' Dispose closes it afterwards.
    ''' </summary>
    Private ReadOnly form As New vbnet.Form1()

    Public Sub New()
        form.Show()
        ' Pumping once after Show lets the form's startup messages run before any test reads its
        ' controls.
        Pump(50)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Timer1 ticks and the display updates happen only while messages are pumped here. The loop
    ''' runs at least once, so even a zero wait handles pending messages.
    ''' </summary>
    Private Shared Sub Pump(ByVal milliseconds As Integer)
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While clock.ElapsedMilliseconds < milliseconds
    End Sub

    Private Function MotorEnableStatus() As Short
        ' The -1 starting value matches neither 1 nor 0, so a call that never writes the status
        ' fails both asserts.
        Dim status As Short = -1
        form.AxPelreroDriverCmd1.GetMotorEnableStatus(status)
        Return status
    End Function

    ''' <summary>
    ''' Connecting comes first because enabling has no effect while disconnected (see
    ''' EnableAndReleaseOnlyWhileConnected).
    ''' </summary>
    Private Sub ConnectEnableAndSetTheSpeed()
        form.btnConnect.PerformClick()
        form.btnEnable.PerformClick()
        form.btnSetVel.PerformClick()
    End Sub

    <Fact>
    Public Sub StartsOnCom4At115200WithTheButtonsColoured()
        Assert.Equal("com4", form.cbCom.Text)
        Assert.Equal("115200", form.cbBaud.Text)
        Assert.Equal(Color.Red, form.btnConnect.BackColor)
        Assert.Equal(Color.LimeGreen, form.btnDisable.BackColor)
        Assert.Equal(Color.Gray, form.btnEnable.BackColor)
    End Sub

    <Fact>
    Public Sub ConnectThenDisconnect()
        form.btnConnect.PerformClick()
        Assert.Equal("断开", form.btnConnect.Text)
        Assert.Equal(Color.Lime, form.btnConnect.BackColor)
        Assert.True(form.Timer1.Enabled)
        Assert.True(form.AxPelreroDriverCmd1.IsOpenCom())

        form.btnConnect.PerformClick()
        Assert.Equal("连接", form.btnConnect.Text)
        Assert.Equal(Color.Red, form.btnConnect.BackColor)
        Assert.False(form.Timer1.Enabled)
        Assert.False(form.AxPelreroDriverCmd1.IsOpenCom())
    End Sub

    <Fact>
    Public Sub ABaudTheDriveDoesNotAnswerLeavesItDisconnected()
        form.cbBaud.SelectedIndex = 0
        form.btnConnect.PerformClick()
        Assert.Equal("连接", form.btnConnect.Text)
        Assert.Equal(Color.Red, form.btnConnect.BackColor)
        Assert.False(form.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub EnableAndReleaseOnlyWhileConnected()
        form.btnEnable.PerformClick()
        Assert.Equal(Color.Gray, form.btnEnable.BackColor)
        Assert.Equal(Color.LimeGreen, form.btnDisable.BackColor)

        form.btnConnect.PerformClick()
        form.btnEnable.PerformClick()
        Assert.Equal(Color.LimeGreen, form.btnEnable.BackColor)
        Assert.Equal(Color.Gray, form.btnDisable.BackColor)
        Assert.Equal(1S, MotorEnableStatus())

        form.btnDisable.PerformClick()
        Assert.Equal(Color.Gray, form.btnEnable.BackColor)
        Assert.Equal(Color.LimeGreen, form.btnDisable.BackColor)
        Assert.Equal(0S, MotorEnableStatus())
    End Sub

    <Fact>
    Public Sub RelativeThenAbsoluteMoveShowTheSpeedThenThePositionReached()
        ' 500 RPM at 10000 counts per round: 100000 pulses take 1.2 s; the display ticks every 0.5 s.
        ConnectEnableAndSetTheSpeed()
        form.btnRelative.PerformClick()
        ' At 700 ms the 1.2 s move is still running, and the 0.5 s tick has already shown its
        ' speed. After 1300 ms more (2.0 s in all), the move has ended.
        Pump(700)
        Assert.Equal("500", form.txtVelDisp.Text)
        Pump(1300)
        Assert.Equal("0", form.txtVelDisp.Text)
        Assert.Equal("100000", form.txtDisDisp.Text)

        ' The target 40000 is below the current 100000, so the move is 60000 pulses backwards.
        ' That is 6 rounds at 500 RPM, or 0.72 s, which is why the speed shows -500.
        form.txtDis.Text = "40000"
        form.btnAbsolute.PerformClick()
        Pump(600)
        Assert.Equal("-500", form.txtVelDisp.Text)
        Pump(1000)
        Assert.Equal("40000", form.txtDisDisp.Text)
    End Sub

    <Fact>
    Public Sub AnEmptyOrNonNumericFieldIsIgnored()
        form.cbBaud.Text = ""
        form.btnConnect.PerformClick()
        Assert.Equal("连接", form.btnConnect.Text)

        ' The baud is restored so the remaining steps test only the empty speed and the
        ' non-numeric distance.
        form.cbBaud.Text = "115200"
        ConnectEnableAndSetTheSpeed()
        form.txtVel.Text = ""
        form.btnSetVel.PerformClick()
        form.txtDis.Text = "abc"
        form.btnRelative.PerformClick()
        form.btnAbsolute.PerformClick()
        Pump(600)
        Assert.Equal("0", form.txtVelDisp.Text)
        Assert.Equal("0", form.txtDisDisp.Text)
    End Sub

    <Fact>
    Public Sub EmergencyStopHaltsAMoveShortOfItsTarget()
        ConnectEnableAndSetTheSpeed()
        form.btnRelative.PerformClick()
        ' Stopping 300 ms into a 1.2 s move should leave the position above zero but below 100000.
        ' The 1200 ms pump lets the display tick show the halted state.
        Pump(300)
        form.btnStop.PerformClick()
        Pump(1200)
        Assert.Equal("0", form.txtVelDisp.Text)
        Assert.InRange(CInt(form.txtDisDisp.Text), 1, 99999)
    End Sub
End Class

''' <summary>
''' Drives a motor controller through the AxPelreroDriverCmd1 driver control. Connecting opens a
''' serial port, confirms the link with an echo test, and then starts a timer that polls velocity
''' and position into text boxes. The connect button's caption holds the connection state, and the
''' timer runs only while connected. Enable, disable, speed, move and stop buttons each send driver
''' commands, and moves are set first and then started with Go.
''' </summary>
Public Class Form1

    Private Sub btnEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisable.Click, btnEnable.Click
       
        ' When the port is closed the click does nothing, so the button colours stay as they were.
        If AxPelreroDriverCmd1.IsOpenCom() Then
            ' Both buttons share this handler, so renaming either one changes which branch runs.
            If (sender.name = "btnEnable") Then
                AxPelreroDriverCmd1.PutMotorEnableStatus(1)
                btnEnable.BackColor = Color.LimeGreen
                btnDisable.BackColor = Color.Gray
            Else
                AxPelreroDriverCmd1.PutMotorEnableStatus(0)
                btnDisable.BackColor = Color.LimeGreen
                btnEnable.BackColor = Color.Gray
            End If
        End If

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults to com4 at 115200 baud.
        cbCom.SelectedIndex = 3
        cbBaud.SelectedIndex = 3
        ' Red marks the disconnected state, the same colour restored on disconnect.
        Me.btnConnect.BackColor = Color.Red
        Me.btnDisable.BackColor = Color.LimeGreen
        Me.btnEnable.BackColor = Color.Gray
    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Dim bl As Boolean
        ' Connection state lives in the button caption, so this text must match the designer
        ' caption exactly.
        If (btnConnect.Text = "连接") Then
            ' A non-numeric baud exits before any port call, leaving the state unchanged.
            If Not IsNumeric(cbBaud.Text) Then Exit Sub
            ' Index 0 maps to port 1, so index 3 opens com4.
            bl = Me.AxPelreroDriverCmd1.OpenCom((cbCom.SelectedIndex + 1), Int(cbBaud.Text), 8, 0, 0)
            ' Only the echo test result decides whether the link counts as connected.
            bl = Me.AxPelreroDriverCmd1.EchoTesting
            If (bl = True) Then
                btnConnect.Text = "断开"
                btnConnect.BackColor = Color.Lime
                ' Polling starts only after a successful echo test.
                Timer1.Enabled = True
            Else
                ' The caption is not changed here, so the next click tries to connect again.
                Me.AxPelreroDriverCmd1.CloseCom()
            End If
        Else
            Me.AxPelreroDriverCmd1.CloseCom()
            btnConnect.Text = "连接"
            btnConnect.BackColor = Color.Red
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub btnSetVel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetVel.Click
        If Not IsNumeric(txtVel.Text) Then Exit Sub
        ' Int rounds down, so "12.7" sends 12 and "-12.7" sends -13, and the other two arguments
        ' are always 50.
        AxPelreroDriverCmd1.PutSProfileParameter(Int(txtVel.Text), 50, 50)

    End Sub

    Private Sub btnRelative_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelative.Click
        If Not IsNumeric(txtDis.Text) Then Exit Sub
        ' MoveRelative only sets the target, and Go starts the move, so both calls are needed.
        AxPelreroDriverCmd1.MoveRelative(Int(txtDis.Text))
        AxPelreroDriverCmd1.Go()
    End Sub

    Private Sub btnAbsolute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbsolute.Click
        If Not IsNumeric(txtDis.Text) Then Exit Sub
        AxPelreroDriverCmd1.MoveAbsolute(Int(txtDis.Text))
        AxPelreroDriverCmd1.Go()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim vel, VelErr As Single
        ' Results come back through the ByRef arguments, and only vel and ActPos are displayed.
        AxPelreroDriverCmd1.GetVelocity(vel, VelErr)
        txtVelDisp.Text = vel.ToString
        Dim PosErr, ActPos As Integer
        AxPelreroDriverCmd1.GetPosition(ActPos, PosErr)
        txtDisDisp.Text = ActPos.ToString
    End Sub


    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        ' Unlike enable and disable, this command is sent without checking IsOpenCom.
        AxPelreroDriverCmd1.QuickStop()
    End Sub
End Class

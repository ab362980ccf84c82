<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.AxPelreroDriverCmd1 = New AxFenlaNo.AxPelreroDriverCmd
        Me.btnEnable = New System.Windows.Forms.Button
        Me.cbCom = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbBaud = New System.Windows.Forms.ComboBox
        Me.btnConnect = New System.Windows.Forms.Button
        Me.btnDisable = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnStop = New System.Windows.Forms.Button
        Me.btnAbsolute = New System.Windows.Forms.Button
        Me.btnRelative = New System.Windows.Forms.Button
        Me.btnSetVel = New System.Windows.Forms.Button
        Me.txtDisDisp = New System.Windows.Forms.TextBox
        Me.txtVelDisp = New System.Windows.Forms.TextBox
        Me.txtVel = New System.Windows.Forms.TextBox
        Me.txtDis = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.AxPelreroDriverCmd1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'AxPelreroDriverCmd1
        '
        Me.AxPelreroDriverCmd1.Enabled = True
        Me.AxPelreroDriverCmd1.Location = New System.Drawing.Point(0, 0)
        Me.AxPelreroDriverCmd1.Name = "AxPelreroDriverCmd1"
        Me.AxPelreroDriverCmd1.OcxState = CType(resources.GetObject("AxPelreroDriverCmd1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxPelreroDriverCmd1.Size = New System.Drawing.Size(10, 10)
        Me.AxPelreroDriverCmd1.TabIndex = 0
        Me.AxPelreroDriverCmd1.Visible = False
        '
        'btnEnable
        '
        Me.btnEnable.Location = New System.Drawing.Point(280, 15)
        Me.btnEnable.Name = "btnEnable"
        Me.btnEnable.Size = New System.Drawing.Size(67, 28)
        Me.btnEnable.TabIndex = 1
        Me.btnEnable.Text = "使能电机"
        Me.btnEnable.UseVisualStyleBackColor = True
        '
        'cbCom
        '
        Me.cbCom.DisplayMember = "com1;com2;com3;com4;"
        Me.cbCom.FormattingEnabled = True
        Me.cbCom.Items.AddRange(New Object() {"com1", "com2", "com3", "com4", "com5", "com6", "com7", "com8", "com9", "com10"})
        Me.cbCom.Location = New System.Drawing.Point(45, 16)
        Me.cbCom.Name = "cbCom"
        Me.cbCom.Size = New System.Drawing.Size(65, 20)
        Me.cbCom.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "串口"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(132, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "波特率"
        '
        'cbBaud
        '
        Me.cbBaud.DisplayMember = "3"
        Me.cbBaud.FormattingEnabled = True
        Me.cbBaud.Items.AddRange(New Object() {"9600", "19200", "38400", "115200"})
        Me.cbBaud.Location = New System.Drawing.Point(193, 16)
        Me.cbBaud.Name = "cbBaud"
        Me.cbBaud.Size = New System.Drawing.Size(65, 20)
        Me.cbBaud.TabIndex = 5
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(280, 11)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(67, 28)
        Me.btnConnect.TabIndex = 6
        Me.btnConnect.Text = "连接"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'btnDisable
        '
        Me.btnDisable.Location = New System.Drawing.Point(280, 46)
        Me.btnDisable.Name = "btnDisable"
        Me.btnDisable.Size = New System.Drawing.Size(67, 28)
        Me.btnDisable.TabIndex = 1
        Me.btnDisable.Text = "释放电机"
        Me.btnDisable.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnConnect)
        Me.GroupBox1.Controls.Add(Me.cbBaud)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cbCom)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(356, 45)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "连接"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnStop)
        Me.GroupBox2.Controls.Add(Me.btnAbsolute)
        Me.GroupBox2.Controls.Add(Me.btnRelative)
        Me.GroupBox2.Controls.Add(Me.btnSetVel)
        Me.GroupBox2.Controls.Add(Me.txtDisDisp)
        Me.GroupBox2.Controls.Add(Me.txtVelDisp)
        Me.GroupBox2.Controls.Add(Me.txtVel)
        Me.GroupBox2.Controls.Add(Me.txtDis)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.btnDisable)
        Me.GroupBox2.Controls.Add(Me.btnEnable)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 46)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(355, 173)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "控制"
        '
        'btnStop
        '
        Me.btnStop.BackColor = System.Drawing.Color.Red
        Me.btnStop.Location = New System.Drawing.Point(202, 140)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(67, 28)
        Me.btnStop.TabIndex = 10
        Me.btnStop.Text = "急停"
        Me.btnStop.UseVisualStyleBackColor = False
        '
        'btnAbsolute
        '
        Me.btnAbsolute.Location = New System.Drawing.Point(280, 140)
        Me.btnAbsolute.Name = "btnAbsolute"
        Me.btnAbsolute.Size = New System.Drawing.Size(67, 28)
        Me.btnAbsolute.TabIndex = 9
        Me.btnAbsolute.Text = "绝对运动"
        Me.btnAbsolute.UseVisualStyleBackColor = True
        '
        'btnRelative
        '
        Me.btnRelative.Location = New System.Drawing.Point(280, 108)
        Me.btnRelative.Name = "btnRelative"
        Me.btnRelative.Size = New System.Drawing.Size(67, 28)
        Me.btnRelative.TabIndex = 8
        Me.btnRelative.Text = "相对运动"
        Me.btnRelative.UseVisualStyleBackColor = True
        '
        'btnSetVel
        '
        Me.btnSetVel.Location = New System.Drawing.Point(280, 77)
        Me.btnSetVel.Name = "btnSetVel"
        Me.btnSetVel.Size = New System.Drawing.Size(67, 28)
        Me.btnSetVel.TabIndex = 7
        Me.btnSetVel.Text = "设置速度"
        Me.btnSetVel.UseVisualStyleBackColor = True
        '
        'txtDisDisp
        '
        Me.txtDisDisp.Location = New System.Drawing.Point(90, 118)
        Me.txtDisDisp.Name = "txtDisDisp"
        Me.txtDisDisp.ReadOnly = True
        Me.txtDisDisp.Size = New System.Drawing.Size(83, 21)
        Me.txtDisDisp.TabIndex = 6
        '
        'txtVelDisp
        '
        Me.txtVelDisp.Location = New System.Drawing.Point(90, 91)
        Me.txtVelDisp.Name = "txtVelDisp"
        Me.txtVelDisp.ReadOnly = True
        Me.txtVelDisp.Size = New System.Drawing.Size(83, 21)
        Me.txtVelDisp.TabIndex = 6
        '
        'txtVel
        '
        Me.txtVel.Location = New System.Drawing.Point(90, 61)
        Me.txtVel.Name = "txtVel"
        Me.txtVel.Size = New System.Drawing.Size(83, 21)
        Me.txtVel.TabIndex = 6
        Me.txtVel.Text = "500"
        '
        'txtDis
        '
        Me.txtDis.Location = New System.Drawing.Point(90, 31)
        Me.txtDis.Name = "txtDis"
        Me.txtDis.Size = New System.Drawing.Size(83, 21)
        Me.txtDis.TabIndex = 6
        Me.txtDis.Text = "100000"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(191, 124)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "脉冲"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "位置显示"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(191, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 12)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "RPM"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(191, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 12)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "RPM"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "速度显示"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(191, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "脉冲"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "运动速度"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "运动距离"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(361, 223)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.AxPelreroDriverCmd1)
        Me.Name = "Form1"
        Me.Text = "vb.net测试例程"
        CType(Me.AxPelreroDriverCmd1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxPelreroDriverCmd1 As AxFenlaNo.AxPelreroDriverCmd
    Friend WithEvents btnEnable As System.Windows.Forms.Button
    Friend WithEvents cbCom As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbBaud As System.Windows.Forms.ComboBox
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents btnDisable As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDisDisp As System.Windows.Forms.TextBox
    Friend WithEvents txtVelDisp As System.Windows.Forms.TextBox
    Friend WithEvents txtVel As System.Windows.Forms.TextBox
    Friend WithEvents txtDis As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnSetVel As System.Windows.Forms.Button
    Friend WithEvents btnAbsolute As System.Windows.Forms.Button
    Friend WithEvents btnRelative As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnStop As System.Windows.Forms.Button

End Class

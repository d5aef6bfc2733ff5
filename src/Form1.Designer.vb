<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_IPAddress = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cmb_Interfacename = New System.Windows.Forms.ComboBox()
        Me.Txt_Subnet = New System.Windows.Forms.TextBox()
        Me.Txt_IntervalTime = New System.Windows.Forms.TextBox()
        Me.Txt_PingCheckAddress = New System.Windows.Forms.TextBox()
        Me.Txt_DefaultGateWay = New System.Windows.Forms.TextBox()
        Me.Txt_GateWay = New System.Windows.Forms.TextBox()
        Me.Lb_msg = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "GateWay List"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(119, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Default GateWay"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(119, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Ping Check Address"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(119, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Interval Time(Minutes)"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(189, 163)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(134, 28)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Interval Check Start"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(71, 163)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 28)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "Change GateWay"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(317, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "IP Address"
        '
        'Txt_IPAddress
        '
        Me.Txt_IPAddress.Location = New System.Drawing.Point(406, 34)
        Me.Txt_IPAddress.Name = "Txt_IPAddress"
        Me.Txt_IPAddress.Size = New System.Drawing.Size(94, 19)
        Me.Txt_IPAddress.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(317, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 12)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "SubNet Mask"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(317, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 12)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Interface Name"
        '
        'Cmb_Interfacename
        '
        Me.Cmb_Interfacename.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "DefaultIName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Cmb_Interfacename.FormattingEnabled = True
        Me.Cmb_Interfacename.Location = New System.Drawing.Point(406, 8)
        Me.Cmb_Interfacename.Name = "Cmb_Interfacename"
        Me.Cmb_Interfacename.Size = New System.Drawing.Size(171, 20)
        Me.Cmb_Interfacename.TabIndex = 20
        Me.Cmb_Interfacename.Text = My.MySettings.Default.DefaultIName
        '
        'Txt_Subnet
        '
        Me.Txt_Subnet.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SubNetMask", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Txt_Subnet.Location = New System.Drawing.Point(406, 59)
        Me.Txt_Subnet.Name = "Txt_Subnet"
        Me.Txt_Subnet.Size = New System.Drawing.Size(94, 19)
        Me.Txt_Subnet.TabIndex = 14
        Me.Txt_Subnet.Text = My.MySettings.Default.SubNetMask
        '
        'Txt_IntervalTime
        '
        Me.Txt_IntervalTime.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "PingCheckIP", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Txt_IntervalTime.Location = New System.Drawing.Point(121, 120)
        Me.Txt_IntervalTime.Name = "Txt_IntervalTime"
        Me.Txt_IntervalTime.Size = New System.Drawing.Size(31, 19)
        Me.Txt_IntervalTime.TabIndex = 8
        Me.Txt_IntervalTime.Text = My.MySettings.Default.PingCheckIP
        '
        'Txt_PingCheckAddress
        '
        Me.Txt_PingCheckAddress.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "PingCheckAddress", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Txt_PingCheckAddress.Location = New System.Drawing.Point(121, 73)
        Me.Txt_PingCheckAddress.Name = "Txt_PingCheckAddress"
        Me.Txt_PingCheckAddress.Size = New System.Drawing.Size(171, 19)
        Me.Txt_PingCheckAddress.TabIndex = 6
        Me.Txt_PingCheckAddress.Text = My.MySettings.Default.PingCheckAddress
        '
        'Txt_DefaultGateWay
        '
        Me.Txt_DefaultGateWay.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "DefaultGateWay", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Txt_DefaultGateWay.Location = New System.Drawing.Point(121, 27)
        Me.Txt_DefaultGateWay.Name = "Txt_DefaultGateWay"
        Me.Txt_DefaultGateWay.Size = New System.Drawing.Size(94, 19)
        Me.Txt_DefaultGateWay.TabIndex = 4
        Me.Txt_DefaultGateWay.Text = My.MySettings.Default.DefaultGateWay
        '
        'Txt_GateWay
        '
        Me.Txt_GateWay.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "GateWayList", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Txt_GateWay.Location = New System.Drawing.Point(12, 27)
        Me.Txt_GateWay.Multiline = True
        Me.Txt_GateWay.Name = "Txt_GateWay"
        Me.Txt_GateWay.Size = New System.Drawing.Size(85, 112)
        Me.Txt_GateWay.TabIndex = 2
        Me.Txt_GateWay.Text = My.MySettings.Default.GateWayList
        '
        'Lb_msg
        '
        Me.Lb_msg.AutoSize = True
        Me.Lb_msg.Location = New System.Drawing.Point(394, 163)
        Me.Lb_msg.Name = "Lb_msg"
        Me.Lb_msg.Size = New System.Drawing.Size(160, 24)
        Me.Lb_msg.TabIndex = 21
        Me.Lb_msg.Text = "デフォルト ゲートウェイ書き換え中" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "約10秒お待ちください"
        Me.Lb_msg.Visible = False
        '
        'Timer1
        '
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(406, 84)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(112, 28)
        Me.Button3.TabIndex = 22
        Me.Button3.Text = "Search GateWay"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 197)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Lb_msg)
        Me.Controls.Add(Me.Cmb_Interfacename)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Txt_Subnet)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Txt_IPAddress)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Txt_IntervalTime)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Txt_PingCheckAddress)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Txt_DefaultGateWay)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Txt_GateWay)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "Gateway Changer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_GateWay As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_DefaultGateWay As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_PingCheckAddress As System.Windows.Forms.TextBox
    Friend WithEvents Txt_IntervalTime As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_IPAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_Subnet As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Interfacename As System.Windows.Forms.ComboBox
    Friend WithEvents Lb_msg As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button3 As System.Windows.Forms.Button


End Class

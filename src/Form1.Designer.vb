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
        Me.txtCost = New System.Windows.Forms.TextBox()
        Me.lblYen = New System.Windows.Forms.Label()
        Me.lblAttend = New System.Windows.Forms.Label()
        Me.lblPost_0 = New System.Windows.Forms.Label()
        Me.lblPost_1 = New System.Windows.Forms.Label()
        Me.lblPost_2 = New System.Windows.Forms.Label()
        Me.lblPost_3 = New System.Windows.Forms.Label()
        Me.lblPost_4 = New System.Windows.Forms.Label()
        Me.txtNum_0 = New System.Windows.Forms.TextBox()
        Me.txtNum_1 = New System.Windows.Forms.TextBox()
        Me.txtNum_2 = New System.Windows.Forms.TextBox()
        Me.txtNum_3 = New System.Windows.Forms.TextBox()
        Me.txtNum_4 = New System.Windows.Forms.TextBox()
        Me.lblSchedule = New System.Windows.Forms.Label()
        Me.cmbHourStart = New System.Windows.Forms.ComboBox()
        Me.cmbMinStart = New System.Windows.Forms.ComboBox()
        Me.cmbHourEnd = New System.Windows.Forms.ComboBox()
        Me.cmbMinEnd = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnSet = New System.Windows.Forms.Button()
        Me.pnlAttends = New System.Windows.Forms.Panel()
        Me.pnlTime = New System.Windows.Forms.Panel()
        Me.MeetingTimer = New System.Windows.Forms.Timer(Me.components)
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlAttends.SuspendLayout()
        Me.pnlTime.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCost
        '
        Me.txtCost.BackColor = System.Drawing.Color.Black
        Me.txtCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCost.Font = New System.Drawing.Font("MS UI Gothic", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCost.ForeColor = System.Drawing.Color.White
        Me.txtCost.Location = New System.Drawing.Point(37, 12)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.ReadOnly = True
        Me.txtCost.Size = New System.Drawing.Size(425, 103)
        Me.txtCost.TabIndex = 0
        Me.txtCost.TabStop = False
        Me.txtCost.Text = "0"
        Me.txtCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblYen
        '
        Me.lblYen.AutoSize = True
        Me.lblYen.Font = New System.Drawing.Font("MS UI Gothic", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYen.Location = New System.Drawing.Point(468, 14)
        Me.lblYen.Name = "lblYen"
        Me.lblYen.Size = New System.Drawing.Size(138, 97)
        Me.lblYen.TabIndex = 1
        Me.lblYen.Text = "円"
        '
        'lblAttend
        '
        Me.lblAttend.AutoSize = True
        Me.lblAttend.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAttend.Location = New System.Drawing.Point(21, 8)
        Me.lblAttend.Name = "lblAttend"
        Me.lblAttend.Size = New System.Drawing.Size(89, 19)
        Me.lblAttend.TabIndex = 2
        Me.lblAttend.Text = "出席者数"
        '
        'lblPost_0
        '
        Me.lblPost_0.AutoSize = True
        Me.lblPost_0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPost_0.Location = New System.Drawing.Point(23, 39)
        Me.lblPost_0.Name = "lblPost_0"
        Me.lblPost_0.Size = New System.Drawing.Size(66, 13)
        Me.lblPost_0.TabIndex = 3
        Me.lblPost_0.Text = "社長・役員"
        '
        'lblPost_1
        '
        Me.lblPost_1.AutoSize = True
        Me.lblPost_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPost_1.Location = New System.Drawing.Point(23, 62)
        Me.lblPost_1.Name = "lblPost_1"
        Me.lblPost_1.Size = New System.Drawing.Size(33, 13)
        Me.lblPost_1.TabIndex = 4
        Me.lblPost_1.Text = "部長"
        '
        'lblPost_2
        '
        Me.lblPost_2.AutoSize = True
        Me.lblPost_2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPost_2.Location = New System.Drawing.Point(23, 85)
        Me.lblPost_2.Name = "lblPost_2"
        Me.lblPost_2.Size = New System.Drawing.Size(33, 13)
        Me.lblPost_2.TabIndex = 5
        Me.lblPost_2.Text = "課長"
        '
        'lblPost_3
        '
        Me.lblPost_3.AutoSize = True
        Me.lblPost_3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPost_3.Location = New System.Drawing.Point(23, 107)
        Me.lblPost_3.Name = "lblPost_3"
        Me.lblPost_3.Size = New System.Drawing.Size(66, 13)
        Me.lblPost_3.TabIndex = 6
        Me.lblPost_3.Text = "係長・主任"
        '
        'lblPost_4
        '
        Me.lblPost_4.AutoSize = True
        Me.lblPost_4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPost_4.Location = New System.Drawing.Point(23, 129)
        Me.lblPost_4.Name = "lblPost_4"
        Me.lblPost_4.Size = New System.Drawing.Size(59, 13)
        Me.lblPost_4.TabIndex = 7
        Me.lblPost_4.Text = "一般社員"
        '
        'txtNum_0
        '
        Me.txtNum_0.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtNum_0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNum_0.Location = New System.Drawing.Point(108, 36)
        Me.txtNum_0.Name = "txtNum_0"
        Me.txtNum_0.Size = New System.Drawing.Size(48, 20)
        Me.txtNum_0.TabIndex = 8
        Me.txtNum_0.Text = "0"
        Me.txtNum_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNum_1
        '
        Me.txtNum_1.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtNum_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNum_1.Location = New System.Drawing.Point(108, 59)
        Me.txtNum_1.Name = "txtNum_1"
        Me.txtNum_1.Size = New System.Drawing.Size(48, 20)
        Me.txtNum_1.TabIndex = 9
        Me.txtNum_1.Text = "0"
        Me.txtNum_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNum_2
        '
        Me.txtNum_2.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtNum_2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNum_2.Location = New System.Drawing.Point(108, 82)
        Me.txtNum_2.Name = "txtNum_2"
        Me.txtNum_2.Size = New System.Drawing.Size(48, 20)
        Me.txtNum_2.TabIndex = 10
        Me.txtNum_2.Text = "0"
        Me.txtNum_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNum_3
        '
        Me.txtNum_3.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtNum_3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNum_3.Location = New System.Drawing.Point(108, 104)
        Me.txtNum_3.Name = "txtNum_3"
        Me.txtNum_3.Size = New System.Drawing.Size(48, 20)
        Me.txtNum_3.TabIndex = 11
        Me.txtNum_3.Text = "0"
        Me.txtNum_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNum_4
        '
        Me.txtNum_4.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtNum_4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNum_4.Location = New System.Drawing.Point(108, 126)
        Me.txtNum_4.Name = "txtNum_4"
        Me.txtNum_4.Size = New System.Drawing.Size(48, 20)
        Me.txtNum_4.TabIndex = 12
        Me.txtNum_4.Text = "0"
        Me.txtNum_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSchedule
        '
        Me.lblSchedule.AutoSize = True
        Me.lblSchedule.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSchedule.Location = New System.Drawing.Point(13, 8)
        Me.lblSchedule.Name = "lblSchedule"
        Me.lblSchedule.Size = New System.Drawing.Size(89, 19)
        Me.lblSchedule.TabIndex = 13
        Me.lblSchedule.Text = "予定時刻"
        '
        'cmbHourStart
        '
        Me.cmbHourStart.BackColor = System.Drawing.Color.LemonChiffon
        Me.cmbHourStart.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHourStart.FormattingEnabled = True
        Me.cmbHourStart.Location = New System.Drawing.Point(17, 35)
        Me.cmbHourStart.Name = "cmbHourStart"
        Me.cmbHourStart.Size = New System.Drawing.Size(49, 21)
        Me.cmbHourStart.TabIndex = 14
        '
        'cmbMinStart
        '
        Me.cmbMinStart.BackColor = System.Drawing.Color.LemonChiffon
        Me.cmbMinStart.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbMinStart.FormattingEnabled = True
        Me.cmbMinStart.Location = New System.Drawing.Point(72, 35)
        Me.cmbMinStart.Name = "cmbMinStart"
        Me.cmbMinStart.Size = New System.Drawing.Size(49, 21)
        Me.cmbMinStart.TabIndex = 15
        '
        'cmbHourEnd
        '
        Me.cmbHourEnd.BackColor = System.Drawing.Color.LemonChiffon
        Me.cmbHourEnd.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHourEnd.FormattingEnabled = True
        Me.cmbHourEnd.Location = New System.Drawing.Point(146, 35)
        Me.cmbHourEnd.Name = "cmbHourEnd"
        Me.cmbHourEnd.Size = New System.Drawing.Size(49, 21)
        Me.cmbHourEnd.TabIndex = 16
        '
        'cmbMinEnd
        '
        Me.cmbMinEnd.BackColor = System.Drawing.Color.LemonChiffon
        Me.cmbMinEnd.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbMinEnd.FormattingEnabled = True
        Me.cmbMinEnd.Location = New System.Drawing.Point(201, 35)
        Me.cmbMinEnd.Name = "cmbMinEnd"
        Me.cmbMinEnd.Size = New System.Drawing.Size(49, 21)
        Me.cmbMinEnd.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(123, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "～"
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnStart.Location = New System.Drawing.Point(504, 146)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(82, 29)
        Me.btnStart.TabIndex = 19
        Me.btnStart.Text = "START"
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'btnStop
        '
        Me.btnStop.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnStop.Location = New System.Drawing.Point(504, 236)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(82, 29)
        Me.btnStop.TabIndex = 20
        Me.btnStop.Text = "STOP"
        Me.btnStop.UseVisualStyleBackColor = False
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnReset.Location = New System.Drawing.Point(380, 236)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(82, 29)
        Me.btnReset.TabIndex = 21
        Me.btnReset.Text = "RESET"
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'btnSet
        '
        Me.btnSet.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSet.Location = New System.Drawing.Point(196, 236)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(82, 29)
        Me.btnSet.TabIndex = 22
        Me.btnSet.Text = "SETTING"
        Me.btnSet.UseVisualStyleBackColor = False
        '
        'pnlAttends
        '
        Me.pnlAttends.Controls.Add(Me.lblAttend)
        Me.pnlAttends.Controls.Add(Me.lblPost_0)
        Me.pnlAttends.Controls.Add(Me.lblPost_1)
        Me.pnlAttends.Controls.Add(Me.lblPost_2)
        Me.pnlAttends.Controls.Add(Me.lblPost_3)
        Me.pnlAttends.Controls.Add(Me.lblPost_4)
        Me.pnlAttends.Controls.Add(Me.txtNum_0)
        Me.pnlAttends.Controls.Add(Me.txtNum_1)
        Me.pnlAttends.Controls.Add(Me.txtNum_2)
        Me.pnlAttends.Controls.Add(Me.txtNum_3)
        Me.pnlAttends.Controls.Add(Me.txtNum_4)
        Me.pnlAttends.Location = New System.Drawing.Point(12, 120)
        Me.pnlAttends.Name = "pnlAttends"
        Me.pnlAttends.Size = New System.Drawing.Size(178, 160)
        Me.pnlAttends.TabIndex = 23
        '
        'pnlTime
        '
        Me.pnlTime.Controls.Add(Me.lblSchedule)
        Me.pnlTime.Controls.Add(Me.cmbHourStart)
        Me.pnlTime.Controls.Add(Me.cmbMinStart)
        Me.pnlTime.Controls.Add(Me.cmbHourEnd)
        Me.pnlTime.Controls.Add(Me.cmbMinEnd)
        Me.pnlTime.Controls.Add(Me.Label9)
        Me.pnlTime.Location = New System.Drawing.Point(214, 120)
        Me.pnlTime.Name = "pnlTime"
        Me.pnlTime.Size = New System.Drawing.Size(271, 67)
        Me.pnlTime.TabIndex = 24
        '
        'txtStatus
        '
        Me.txtStatus.BackColor = System.Drawing.SystemColors.Window
        Me.txtStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStatus.Location = New System.Drawing.Point(30, 286)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(556, 19)
        Me.txtStatus.TabIndex = 25
        Me.txtStatus.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(324, 308)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(265, 12)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "(C)2010 Contoso Co., Ltd. All Right Reserved."
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(613, 322)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.pnlTime)
        Me.Controls.Add(Me.btnSet)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.txtCost)
        Me.Controls.Add(Me.lblYen)
        Me.Controls.Add(Me.pnlAttends)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form1"
        Me.Text = "ミーティングタイマー"
        Me.pnlAttends.ResumeLayout(False)
        Me.pnlAttends.PerformLayout()
        Me.pnlTime.ResumeLayout(False)
        Me.pnlTime.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents lblYen As System.Windows.Forms.Label
    Friend WithEvents lblAttend As System.Windows.Forms.Label
    Friend WithEvents lblPost_0 As System.Windows.Forms.Label
    Friend WithEvents lblPost_1 As System.Windows.Forms.Label
    Friend WithEvents lblPost_2 As System.Windows.Forms.Label
    Friend WithEvents lblPost_3 As System.Windows.Forms.Label
    Friend WithEvents lblPost_4 As System.Windows.Forms.Label
    Friend WithEvents txtNum_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtNum_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNum_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNum_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtNum_4 As System.Windows.Forms.TextBox
    Friend WithEvents lblSchedule As System.Windows.Forms.Label
    Friend WithEvents cmbHourStart As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMinStart As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHourEnd As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMinEnd As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnSet As System.Windows.Forms.Button
    Friend WithEvents pnlAttends As System.Windows.Forms.Panel
    Friend WithEvents pnlTime As System.Windows.Forms.Panel
    Friend WithEvents MeetingTimer As System.Windows.Forms.Timer
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class

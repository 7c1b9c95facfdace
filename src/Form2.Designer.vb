<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblJikanTanka = New System.Windows.Forms.Label
        Me.lblPost_0 = New System.Windows.Forms.Label
        Me.lblPost_1 = New System.Windows.Forms.Label
        Me.lblPost_2 = New System.Windows.Forms.Label
        Me.lblPost_3 = New System.Windows.Forms.Label
        Me.lblPost_4 = New System.Windows.Forms.Label
        Me.txtJikanTanka_0 = New System.Windows.Forms.TextBox
        Me.txtJikanTanka_1 = New System.Windows.Forms.TextBox
        Me.txtJikanTanka_2 = New System.Windows.Forms.TextBox
        Me.txtJikanTanka_3 = New System.Windows.Forms.TextBox
        Me.txtJikanTanka_4 = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnReload = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.pnlTanka = New System.Windows.Forms.Panel
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtInterval = New System.Windows.Forms.TextBox
        Me.lblInterval = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkAutoStart = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlTanka.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblJikanTanka
        '
        Me.lblJikanTanka.AutoSize = True
        Me.lblJikanTanka.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJikanTanka.Location = New System.Drawing.Point(12, 8)
        Me.lblJikanTanka.Name = "lblJikanTanka"
        Me.lblJikanTanka.Size = New System.Drawing.Size(157, 19)
        Me.lblJikanTanka.TabIndex = 2
        Me.lblJikanTanka.Text = "賃率　(円／時間)"
        '
        'lblPost_0
        '
        Me.lblPost_0.AutoSize = True
        Me.lblPost_0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPost_0.Location = New System.Drawing.Point(14, 39)
        Me.lblPost_0.Name = "lblPost_0"
        Me.lblPost_0.Size = New System.Drawing.Size(66, 13)
        Me.lblPost_0.TabIndex = 3
        Me.lblPost_0.Text = "社長・役員"
        '
        'lblPost_1
        '
        Me.lblPost_1.AutoSize = True
        Me.lblPost_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPost_1.Location = New System.Drawing.Point(14, 62)
        Me.lblPost_1.Name = "lblPost_1"
        Me.lblPost_1.Size = New System.Drawing.Size(33, 13)
        Me.lblPost_1.TabIndex = 4
        Me.lblPost_1.Text = "部長"
        '
        'lblPost_2
        '
        Me.lblPost_2.AutoSize = True
        Me.lblPost_2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPost_2.Location = New System.Drawing.Point(14, 85)
        Me.lblPost_2.Name = "lblPost_2"
        Me.lblPost_2.Size = New System.Drawing.Size(33, 13)
        Me.lblPost_2.TabIndex = 5
        Me.lblPost_2.Text = "課長"
        '
        'lblPost_3
        '
        Me.lblPost_3.AutoSize = True
        Me.lblPost_3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPost_3.Location = New System.Drawing.Point(14, 107)
        Me.lblPost_3.Name = "lblPost_3"
        Me.lblPost_3.Size = New System.Drawing.Size(66, 13)
        Me.lblPost_3.TabIndex = 6
        Me.lblPost_3.Text = "係長・主任"
        '
        'lblPost_4
        '
        Me.lblPost_4.AutoSize = True
        Me.lblPost_4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPost_4.Location = New System.Drawing.Point(14, 129)
        Me.lblPost_4.Name = "lblPost_4"
        Me.lblPost_4.Size = New System.Drawing.Size(59, 13)
        Me.lblPost_4.TabIndex = 7
        Me.lblPost_4.Text = "一般社員"
        '
        'txtJikanTanka_0
        '
        Me.txtJikanTanka_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtJikanTanka_0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJikanTanka_0.Location = New System.Drawing.Point(99, 36)
        Me.txtJikanTanka_0.Name = "txtJikanTanka_0"
        Me.txtJikanTanka_0.Size = New System.Drawing.Size(70, 20)
        Me.txtJikanTanka_0.TabIndex = 8
        Me.txtJikanTanka_0.Text = "0"
        Me.txtJikanTanka_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtJikanTanka_1
        '
        Me.txtJikanTanka_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtJikanTanka_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJikanTanka_1.Location = New System.Drawing.Point(99, 59)
        Me.txtJikanTanka_1.Name = "txtJikanTanka_1"
        Me.txtJikanTanka_1.Size = New System.Drawing.Size(70, 20)
        Me.txtJikanTanka_1.TabIndex = 9
        Me.txtJikanTanka_1.Text = "0"
        Me.txtJikanTanka_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtJikanTanka_2
        '
        Me.txtJikanTanka_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtJikanTanka_2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJikanTanka_2.Location = New System.Drawing.Point(99, 82)
        Me.txtJikanTanka_2.Name = "txtJikanTanka_2"
        Me.txtJikanTanka_2.Size = New System.Drawing.Size(70, 20)
        Me.txtJikanTanka_2.TabIndex = 10
        Me.txtJikanTanka_2.Text = "0"
        Me.txtJikanTanka_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtJikanTanka_3
        '
        Me.txtJikanTanka_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtJikanTanka_3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJikanTanka_3.Location = New System.Drawing.Point(99, 104)
        Me.txtJikanTanka_3.Name = "txtJikanTanka_3"
        Me.txtJikanTanka_3.Size = New System.Drawing.Size(70, 20)
        Me.txtJikanTanka_3.TabIndex = 11
        Me.txtJikanTanka_3.Text = "0"
        Me.txtJikanTanka_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtJikanTanka_4
        '
        Me.txtJikanTanka_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtJikanTanka_4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJikanTanka_4.Location = New System.Drawing.Point(99, 126)
        Me.txtJikanTanka_4.Name = "txtJikanTanka_4"
        Me.txtJikanTanka_4.Size = New System.Drawing.Size(70, 20)
        Me.txtJikanTanka_4.TabIndex = 12
        Me.txtJikanTanka_4.Text = "0"
        Me.txtJikanTanka_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSave.Location = New System.Drawing.Point(504, 236)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(82, 29)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "SAVE"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnReload
        '
        Me.btnReload.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnReload.Location = New System.Drawing.Point(380, 236)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(82, 29)
        Me.btnReload.TabIndex = 21
        Me.btnReload.Text = "RELOAD"
        Me.btnReload.UseVisualStyleBackColor = False
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnBack.Location = New System.Drawing.Point(196, 236)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(82, 29)
        Me.btnBack.TabIndex = 22
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'pnlTanka
        '
        Me.pnlTanka.Controls.Add(Me.lblJikanTanka)
        Me.pnlTanka.Controls.Add(Me.lblPost_0)
        Me.pnlTanka.Controls.Add(Me.lblPost_1)
        Me.pnlTanka.Controls.Add(Me.lblPost_2)
        Me.pnlTanka.Controls.Add(Me.lblPost_3)
        Me.pnlTanka.Controls.Add(Me.lblPost_4)
        Me.pnlTanka.Controls.Add(Me.txtJikanTanka_4)
        Me.pnlTanka.Controls.Add(Me.txtJikanTanka_0)
        Me.pnlTanka.Controls.Add(Me.txtJikanTanka_3)
        Me.pnlTanka.Controls.Add(Me.txtJikanTanka_1)
        Me.pnlTanka.Controls.Add(Me.txtJikanTanka_2)
        Me.pnlTanka.Location = New System.Drawing.Point(21, 60)
        Me.pnlTanka.Name = "pnlTanka"
        Me.pnlTanka.Size = New System.Drawing.Size(188, 162)
        Me.pnlTanka.TabIndex = 23
        '
        'txtStatus
        '
        Me.txtStatus.BackColor = System.Drawing.SystemColors.Window
        Me.txtStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStatus.Location = New System.Drawing.Point(30, 286)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(556, 19)
        Me.txtStatus.TabIndex = 26
        Me.txtStatus.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(324, 308)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(265, 12)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "(C)2010 Contoso. All Right Reserved."
        '
        'txtInterval
        '
        Me.txtInterval.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtInterval.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtInterval.Location = New System.Drawing.Point(414, 68)
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(38, 20)
        Me.txtInterval.TabIndex = 29
        Me.txtInterval.Text = "10"
        Me.txtInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtInterval.Visible = False
        Me.txtInterval.WordWrap = False
        '
        'lblInterval
        '
        Me.lblInterval.AutoSize = True
        Me.lblInterval.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInterval.Location = New System.Drawing.Point(247, 68)
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Size = New System.Drawing.Size(152, 19)
        Me.lblInterval.TabIndex = 28
        Me.lblInterval.Text = "インターバル(Sec)"
        Me.lblInterval.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(247, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 19)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "オートスタート"
        Me.Label2.Visible = False
        '
        'chkAutoStart
        '
        Me.chkAutoStart.AutoSize = True
        Me.chkAutoStart.Location = New System.Drawing.Point(414, 122)
        Me.chkAutoStart.Name = "chkAutoStart"
        Me.chkAutoStart.Size = New System.Drawing.Size(15, 14)
        Me.chkAutoStart.TabIndex = 31
        Me.chkAutoStart.UseVisualStyleBackColor = True
        Me.chkAutoStart.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(248, 145)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(220, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "開始予定時刻になると自動的に開始する"
        Me.Label3.Visible = False
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(613, 322)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkAutoStart)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtInterval)
        Me.Controls.Add(Me.lblInterval)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.pnlTanka)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnReload)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form2"
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ミーティングタイマー － 賃率設定"
        Me.pnlTanka.ResumeLayout(False)
        Me.pnlTanka.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblJikanTanka As System.Windows.Forms.Label
    Friend WithEvents lblPost_0 As System.Windows.Forms.Label
    Friend WithEvents lblPost_1 As System.Windows.Forms.Label
    Friend WithEvents lblPost_2 As System.Windows.Forms.Label
    Friend WithEvents lblPost_3 As System.Windows.Forms.Label
    Friend WithEvents lblPost_4 As System.Windows.Forms.Label
    Friend WithEvents txtJikanTanka_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtJikanTanka_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtJikanTanka_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtJikanTanka_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtJikanTanka_4 As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnReload As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents pnlTanka As System.Windows.Forms.Panel
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInterval As System.Windows.Forms.TextBox
    Friend WithEvents lblInterval As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkAutoStart As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class

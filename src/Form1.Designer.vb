<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Depth = New System.Windows.Forms.TextBox()
        Me.Wheight1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Xdis = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Ydis = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Thetaa = New System.Windows.Forms.TextBox()
        Me.Phii = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Lee = New System.Windows.Forms.TextBox()
        Me.Lss = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Incident = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Wtype = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Wheight2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Wheight4 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Wheight3 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Wheight5 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 15)
        Me.Label1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(172, 42)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "水深d(m)="
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft JhengHei UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(101, -1)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(492, 19)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "連續孤立波3D波動(以5波為例)    mitadex    2022/05/28  2026/1/02更新" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 58)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "波高H1(m)="
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Depth
        '
        Me.Depth.BackColor = System.Drawing.SystemColors.Info
        Me.Depth.Location = New System.Drawing.Point(230, 40)
        Me.Depth.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Depth.Name = "Depth"
        Me.Depth.Size = New System.Drawing.Size(52, 23)
        Me.Depth.TabIndex = 9
        '
        'Wheight1
        '
        Me.Wheight1.BackColor = System.Drawing.SystemColors.Info
        Me.Wheight1.Location = New System.Drawing.Point(76, 57)
        Me.Wheight1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Wheight1.Name = "Wheight1"
        Me.Wheight1.Size = New System.Drawing.Size(26, 23)
        Me.Wheight1.TabIndex = 10
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Button2.Font = New System.Drawing.Font("Microsoft JhengHei UI", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button2.Location = New System.Drawing.Point(429, 33)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(73, 28)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "波動顯示"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Button1.Font = New System.Drawing.Font("Microsoft JhengHei UI", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button1.Location = New System.Drawing.Point(506, 33)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 28)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "靜態顯示"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Button6.Font = New System.Drawing.Font("Microsoft JhengHei UI", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Button6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button6.Location = New System.Drawing.Point(583, 33)
        Me.Button6.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(73, 28)
        Me.Button6.TabIndex = 19
        Me.Button6.Text = "清除"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft JhengHei UI", 10.0!)
        Me.Label10.Location = New System.Drawing.Point(269, 18)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 18)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "輸入條件"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.Location = New System.Drawing.Point(15, 191)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(636, 391)
        Me.PictureBox1.TabIndex = 25
        Me.PictureBox1.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(540, 174)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(117, 15)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "波高對水深放大10倍"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(26, 174)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(0, 15)
        Me.Label16.TabIndex = 32
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(11, 91)
        Me.Label39.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(72, 15)
        Me.Label39.TabIndex = 57
        Me.Label39.Text = "網格X間隔="
        '
        'Xdis
        '
        Me.Xdis.BackColor = System.Drawing.SystemColors.Info
        Me.Xdis.Location = New System.Drawing.Point(78, 89)
        Me.Xdis.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Xdis.Name = "Xdis"
        Me.Xdis.Size = New System.Drawing.Size(21, 23)
        Me.Xdis.TabIndex = 58
        Me.Xdis.Text = "5"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(13, 112)
        Me.Label40.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(71, 15)
        Me.Label40.TabIndex = 59
        Me.Label40.Text = "網格Y間隔="
        '
        'Ydis
        '
        Me.Ydis.BackColor = System.Drawing.SystemColors.Info
        Me.Ydis.Location = New System.Drawing.Point(80, 112)
        Me.Ydis.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Ydis.Name = "Ydis"
        Me.Ydis.Size = New System.Drawing.Size(19, 23)
        Me.Ydis.TabIndex = 60
        Me.Ydis.Text = "5"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(160, 89)
        Me.Label41.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(72, 15)
        Me.Label41.TabIndex = 61
        Me.Label41.Text = "水平角(。)="
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(161, 112)
        Me.Label42.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 15)
        Me.Label42.TabIndex = 62
        Me.Label42.Text = "天頂角(。)="
        '
        'Thetaa
        '
        Me.Thetaa.BackColor = System.Drawing.SystemColors.Info
        Me.Thetaa.Location = New System.Drawing.Point(230, 85)
        Me.Thetaa.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Thetaa.Name = "Thetaa"
        Me.Thetaa.Size = New System.Drawing.Size(35, 23)
        Me.Thetaa.TabIndex = 63
        Me.Thetaa.Text = "25"
        '
        'Phii
        '
        Me.Phii.BackColor = System.Drawing.SystemColors.Info
        Me.Phii.Location = New System.Drawing.Point(228, 112)
        Me.Phii.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Phii.Name = "Phii"
        Me.Phii.Size = New System.Drawing.Size(36, 23)
        Me.Phii.TabIndex = 64
        Me.Phii.Text = "20"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(270, 89)
        Me.Label43.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(77, 15)
        Me.Label43.TabIndex = 65
        Me.Label43.Text = "視點距離Le="
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(272, 114)
        Me.Label44.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(75, 15)
        Me.Label44.TabIndex = 66
        Me.Label44.Text = "透視距離Ls="
        '
        'Lee
        '
        Me.Lee.BackColor = System.Drawing.SystemColors.Info
        Me.Lee.Location = New System.Drawing.Point(341, 90)
        Me.Lee.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Lee.Name = "Lee"
        Me.Lee.Size = New System.Drawing.Size(35, 23)
        Me.Lee.TabIndex = 67
        Me.Lee.Text = "1200"
        '
        'Lss
        '
        Me.Lss.BackColor = System.Drawing.SystemColors.Info
        Me.Lss.Location = New System.Drawing.Point(341, 113)
        Me.Lss.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Lss.Name = "Lss"
        Me.Lss.Size = New System.Drawing.Size(35, 23)
        Me.Lss.TabIndex = 68
        Me.Lss.Text = "900"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(298, 40)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(64, 15)
        Me.Label36.TabIndex = 69
        Me.Label36.Text = "波入射角="
        '
        'Incident
        '
        Me.Incident.BackColor = System.Drawing.SystemColors.Info
        Me.Incident.Location = New System.Drawing.Point(357, 38)
        Me.Incident.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Incident.Name = "Incident"
        Me.Incident.Size = New System.Drawing.Size(26, 23)
        Me.Incident.TabIndex = 70
        Me.Incident.Text = "0"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(13, 138)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 15)
        Me.Label17.TabIndex = 71
        Me.Label17.Text = "波形表示  ="
        '
        'Wtype
        '
        Me.Wtype.BackColor = System.Drawing.SystemColors.Info
        Me.Wtype.Location = New System.Drawing.Point(80, 138)
        Me.Wtype.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Wtype.Name = "Wtype"
        Me.Wtype.Size = New System.Drawing.Size(19, 23)
        Me.Wtype.TabIndex = 72
        Me.Wtype.Text = "1"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(101, 117)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 45)
        Me.Label18.TabIndex = 73
        Me.Label18.Text = "1:波峰線" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2:波向線" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3:網格線"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft JhengHei UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(15, 174)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(290, 15)
        Me.Label15.TabIndex = 76
        Me.Label15.Text = "雙曲綠波理論適用於涕1種橢圓積分K>3及d/L小於0.1"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(378, 97)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(151, 30)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "配合波浪條件" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "可適度調整視點及透視距離"
        '
        'Wheight2
        '
        Me.Wheight2.BackColor = System.Drawing.SystemColors.Info
        Me.Wheight2.Location = New System.Drawing.Point(172, 63)
        Me.Wheight2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Wheight2.Name = "Wheight2"
        Me.Wheight2.Size = New System.Drawing.Size(26, 23)
        Me.Wheight2.TabIndex = 91
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(104, 63)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 15)
        Me.Label7.TabIndex = 89
        Me.Label7.Text = "波高H2(m)="
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Wheight4
        '
        Me.Wheight4.BackColor = System.Drawing.SystemColors.Info
        Me.Wheight4.Location = New System.Drawing.Point(377, 63)
        Me.Wheight4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Wheight4.Name = "Wheight4"
        Me.Wheight4.Size = New System.Drawing.Size(26, 23)
        Me.Wheight4.TabIndex = 100
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(302, 65)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 15)
        Me.Label11.TabIndex = 98
        Me.Label11.Text = "波高H4(m)="
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Wheight3
        '
        Me.Wheight3.BackColor = System.Drawing.SystemColors.Info
        Me.Wheight3.Location = New System.Drawing.Point(269, 64)
        Me.Wheight3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Wheight3.Name = "Wheight3"
        Me.Wheight3.Size = New System.Drawing.Size(26, 23)
        Me.Wheight3.TabIndex = 96
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(201, 65)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 15)
        Me.Label14.TabIndex = 93
        Me.Label14.Text = "波高H3(m)="
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Wheight5
        '
        Me.Wheight5.BackColor = System.Drawing.SystemColors.Info
        Me.Wheight5.Location = New System.Drawing.Point(481, 63)
        Me.Wheight5.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Wheight5.Name = "Wheight5"
        Me.Wheight5.Size = New System.Drawing.Size(26, 23)
        Me.Wheight5.TabIndex = 104
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(406, 65)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 15)
        Me.Label20.TabIndex = 102
        Me.Label20.Text = "波高H5(m)="
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(693, 616)
        Me.Controls.Add(Me.Wheight5)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Wheight4)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Wheight3)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Wheight2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Wtype)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Incident)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Lss)
        Me.Controls.Add(Me.Lee)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Phii)
        Me.Controls.Add(Me.Thetaa)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Ydis)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Xdis)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Wheight1)
        Me.Controls.Add(Me.Depth)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Depth As TextBox
    Friend WithEvents Wheight1 As TextBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Xdis As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents Ydis As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Thetaa As TextBox
    Friend WithEvents Phii As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Lee As TextBox
    Friend WithEvents Lss As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents Incident As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Wtype As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Wheight2 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Wheight4 As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Wheight3 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Wheight5 As TextBox
    Friend WithEvents Label20 As Label
End Class

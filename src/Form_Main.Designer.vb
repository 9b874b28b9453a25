<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Main
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Main))
        Me.Timer_End = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Out = New System.Windows.Forms.Panel()
        Me.Picture_01 = New System.Windows.Forms.PictureBox()
        Me.Panel_Down = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Ux_Ok = New Ux_Button()
        Me.Panel_01 = New System.Windows.Forms.Panel()
        Me.Label_01 = New System.Windows.Forms.Label()
        Me.Label_02 = New System.Windows.Forms.Label()
        Me.Label_03 = New System.Windows.Forms.Label()
        Me.Panel_Up = New System.Windows.Forms.Panel()
        Me.Picture_Logo = New System.Windows.Forms.PictureBox()
        Me.Label_Desc = New System.Windows.Forms.Label()
        Me.Ux_Close = New Ux_Button()
        Me.Label_Up = New System.Windows.Forms.Label()
        Me.Timer_01 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Out.SuspendLayout()
        CType(Me.Picture_01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Down.SuspendLayout()
        Me.Panel_Up.SuspendLayout()
        CType(Me.Picture_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer_End
        '
        Me.Timer_End.Interval = 5000
        '
        'Panel_Out
        '
        Me.Panel_Out.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel_Out.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Panel_Out.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Out.Controls.Add(Me.Picture_01)
        Me.Panel_Out.Controls.Add(Me.Panel_Down)
        Me.Panel_Out.Controls.Add(Me.Panel_01)
        Me.Panel_Out.Controls.Add(Me.Label_01)
        Me.Panel_Out.Controls.Add(Me.Label_02)
        Me.Panel_Out.Controls.Add(Me.Label_03)
        Me.Panel_Out.Controls.Add(Me.Panel_Up)
        Me.Panel_Out.Location = New System.Drawing.Point(2, 2)
        Me.Panel_Out.Name = "Panel_Out"
        Me.Panel_Out.Size = New System.Drawing.Size(316, 296)
        Me.Panel_Out.TabIndex = 102
        '
        'Picture_01
        '
        Me.Picture_01.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Picture_01.Image = Resource_UI.zenletro
        Me.Picture_01.Location = New System.Drawing.Point(89, 130)
        Me.Picture_01.Name = "Picture_01"
        Me.Picture_01.Size = New System.Drawing.Size(138, 36)
        Me.Picture_01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture_01.TabIndex = 151
        Me.Picture_01.TabStop = False
        '
        'Panel_Down
        '
        Me.Panel_Down.BackColor = System.Drawing.Color.Orange
        Me.Panel_Down.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel_Down.Controls.Add(Me.Label2)
        Me.Panel_Down.Controls.Add(Me.Ux_Ok)
        Me.Panel_Down.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Down.ForeColor = System.Drawing.Color.White
        Me.Panel_Down.Location = New System.Drawing.Point(0, 266)
        Me.Panel_Down.Name = "Panel_Down"
        Me.Panel_Down.Size = New System.Drawing.Size(316, 30)
        Me.Panel_Down.TabIndex = 148
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 12)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "COPYRIGHT 2020 SOLTATO"
        '
        'Ux_Ok
        '
        Me.Ux_Ok.BackColor = System.Drawing.Color.Sienna
        Me.Ux_Ok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Ux_Ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Ux_Ok.Dock = System.Windows.Forms.DockStyle.Right
        Me.Ux_Ok.ForeColor = System.Drawing.Color.White
        Me.Ux_Ok.Location = New System.Drawing.Point(242, 0)
        Me.Ux_Ok.Name = "Ux_Ok"
        Me.Ux_Ok.Size = New System.Drawing.Size(74, 30)
        Me.Ux_Ok.TabIndex = 116
        Me.Ux_Ok.UxDown = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Ux_Ok.UxIcon = Nothing
        Me.Ux_Ok.UxImage = Nothing
        Me.Ux_Ok.UxLeave = System.Drawing.Color.Sienna
        Me.Ux_Ok.UxOver = System.Drawing.Color.SaddleBrown
        Me.Ux_Ok.UxText = "설치"
        Me.Ux_Ok.UxUp = System.Drawing.Color.Sienna
        '
        'Panel_01
        '
        Me.Panel_01.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Panel_01.BackColor = System.Drawing.Color.Orange
        Me.Panel_01.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Panel_01.Location = New System.Drawing.Point(108, 170)
        Me.Panel_01.Name = "Panel_01"
        Me.Panel_01.Size = New System.Drawing.Size(100, 6)
        Me.Panel_01.TabIndex = 147
        Me.Panel_01.Visible = False
        '
        'Label_01
        '
        Me.Label_01.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_01.BackColor = System.Drawing.Color.Transparent
        Me.Label_01.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label_01.ForeColor = System.Drawing.Color.White
        Me.Label_01.Location = New System.Drawing.Point(0, 147)
        Me.Label_01.Name = "Label_01"
        Me.Label_01.Size = New System.Drawing.Size(316, 12)
        Me.Label_01.TabIndex = 146
        Me.Label_01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_02
        '
        Me.Label_02.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_02.BackColor = System.Drawing.Color.Transparent
        Me.Label_02.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label_02.ForeColor = System.Drawing.Color.White
        Me.Label_02.Location = New System.Drawing.Point(0, 224)
        Me.Label_02.Name = "Label_02"
        Me.Label_02.Size = New System.Drawing.Size(316, 12)
        Me.Label_02.TabIndex = 145
        Me.Label_02.Text = "이 소프트웨어의 저작권 및 모든 권리는"
        Me.Label_02.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_03
        '
        Me.Label_03.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_03.BackColor = System.Drawing.Color.Transparent
        Me.Label_03.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label_03.ForeColor = System.Drawing.Color.White
        Me.Label_03.Location = New System.Drawing.Point(0, 243)
        Me.Label_03.Name = "Label_03"
        Me.Label_03.Size = New System.Drawing.Size(316, 12)
        Me.Label_03.TabIndex = 142
        Me.Label_03.Text = "코어티브에 있습니다."
        Me.Label_03.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel_Up
        '
        Me.Panel_Up.BackColor = System.Drawing.Color.OliveDrab
        Me.Panel_Up.Controls.Add(Me.Picture_Logo)
        Me.Panel_Up.Controls.Add(Me.Label_Desc)
        Me.Panel_Up.Controls.Add(Me.Ux_Close)
        Me.Panel_Up.Controls.Add(Me.Label_Up)
        Me.Panel_Up.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Up.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Up.Name = "Panel_Up"
        Me.Panel_Up.Size = New System.Drawing.Size(316, 48)
        Me.Panel_Up.TabIndex = 123
        '
        'Picture_Logo
        '
        Me.Picture_Logo.Image = Resource_UI.로고
        Me.Picture_Logo.Location = New System.Drawing.Point(8, 8)
        Me.Picture_Logo.Name = "Picture_Logo"
        Me.Picture_Logo.Size = New System.Drawing.Size(32, 32)
        Me.Picture_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture_Logo.TabIndex = 97
        Me.Picture_Logo.TabStop = False
        '
        'Label_Desc
        '
        Me.Label_Desc.AutoSize = True
        Me.Label_Desc.BackColor = System.Drawing.Color.Transparent
        Me.Label_Desc.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label_Desc.ForeColor = System.Drawing.Color.White
        Me.Label_Desc.Location = New System.Drawing.Point(48, 28)
        Me.Label_Desc.Name = "Label_Desc"
        Me.Label_Desc.Size = New System.Drawing.Size(13, 12)
        Me.Label_Desc.TabIndex = 148
        Me.Label_Desc.Text = ".."
        '
        'Ux_Close
        '
        Me.Ux_Close.BackColor = System.Drawing.Color.OliveDrab
        Me.Ux_Close.BackgroundImage = Resource_UI.닫기
        Me.Ux_Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Ux_Close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Ux_Close.ForeColor = System.Drawing.Color.Black
        Me.Ux_Close.Location = New System.Drawing.Point(289, 0)
        Me.Ux_Close.Name = "Ux_Close"
        Me.Ux_Close.Size = New System.Drawing.Size(26, 26)
        Me.Ux_Close.TabIndex = 96
        Me.Ux_Close.UxDown = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Ux_Close.UxIcon = Nothing
        Me.Ux_Close.UxImage = Resource_UI.닫기
        Me.Ux_Close.UxLeave = System.Drawing.Color.OliveDrab
        Me.Ux_Close.UxOver = System.Drawing.Color.DarkOliveGreen
        Me.Ux_Close.UxText = Nothing
        Me.Ux_Close.UxUp = System.Drawing.Color.OliveDrab
        '
        'Label_Up
        '
        Me.Label_Up.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Up.AutoSize = True
        Me.Label_Up.BackColor = System.Drawing.Color.Transparent
        Me.Label_Up.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label_Up.ForeColor = System.Drawing.Color.White
        Me.Label_Up.Location = New System.Drawing.Point(48, 10)
        Me.Label_Up.Name = "Label_Up"
        Me.Label_Up.Size = New System.Drawing.Size(121, 12)
        Me.Label_Up.TabIndex = 95
        Me.Label_Up.Text = "zenletro 설치 관리자"
        '
        'Timer_01
        '
        Me.Timer_01.Interval = 10
        '
        'Form_Main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(320, 300)
        Me.Controls.Add(Me.Panel_Out)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "zenletro 설치 관리자"
        Me.Panel_Out.ResumeLayout(False)
        Me.Panel_Out.PerformLayout()
        CType(Me.Picture_01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Down.ResumeLayout(False)
        Me.Panel_Down.PerformLayout()
        Me.Panel_Up.ResumeLayout(False)
        Me.Panel_Up.PerformLayout()
        CType(Me.Picture_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_Out As Panel
    Friend WithEvents Label_Up As Label
    Friend WithEvents Timer_End As Timer
    Friend WithEvents Ux_Close As Ux_Button
    Friend WithEvents Ux_Ok As Ux_Button
    Friend WithEvents Panel_01 As Panel
    Friend WithEvents Label_01 As Label
    Friend WithEvents Label_02 As Label
    Friend WithEvents Label_03 As Label
    Friend WithEvents Panel_Up As Panel
    Friend WithEvents Picture_Logo As PictureBox
    Friend WithEvents Label_Desc As Label
    Friend WithEvents Panel_Down As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Timer_01 As Timer
    Friend WithEvents Picture_01 As PictureBox
End Class

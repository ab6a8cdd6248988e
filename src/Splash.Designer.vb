Partial Class Splash
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents YUKI As System.Windows.Forms.PictureBox
    Friend WithEvents TSURUYA As System.Windows.Forms.PictureBox
    Friend WithEvents lblYUKI As System.Windows.Forms.Label
    Friend WithEvents lblTSURUYA As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Splash))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.YUKI = New System.Windows.Forms.PictureBox
        Me.lblYUKI = New System.Windows.Forms.Label
        Me.TSURUYA = New System.Windows.Forms.PictureBox
        Me.lblTSURUYA = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1500
        '
        'YUKI
        '
        Me.YUKI.Image = CType(resources.GetObject("YUKI.Image"), System.Drawing.Image)
        Me.YUKI.Location = New System.Drawing.Point(0, 0)
        Me.YUKI.Name = "YUKI"
        Me.YUKI.Size = New System.Drawing.Size(120, 120)
        Me.YUKI.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.YUKI.TabIndex = 0
        Me.YUKI.TabStop = False
        '
        'lblYUKI
        '
        Me.lblYUKI.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYUKI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.lblYUKI.Location = New System.Drawing.Point(0, 128)
        Me.lblYUKI.Name = "lblYUKI"
        Me.lblYUKI.Size = New System.Drawing.Size(128, 16)
        Me.lblYUKI.TabIndex = 1
        Me.lblYUKI.Text = "YUKI.N>また図書館に"
        '
        'TSURUYA
        '
        Me.TSURUYA.Image = CType(resources.GetObject("TSURUYA.Image"), System.Drawing.Image)
        Me.TSURUYA.Location = New System.Drawing.Point(120, 0)
        Me.TSURUYA.Name = "TSURUYA"
        Me.TSURUYA.Size = New System.Drawing.Size(120, 120)
        Me.TSURUYA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.TSURUYA.TabIndex = 2
        Me.TSURUYA.TabStop = False
        '
        'lblTSURUYA
        '
        Me.lblTSURUYA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.lblTSURUYA.Location = New System.Drawing.Point(120, 128)
        Me.lblTSURUYA.Name = "lblTSURUYA"
        Me.lblTSURUYA.Size = New System.Drawing.Size(120, 16)
        Me.lblTSURUYA.TabIndex = 3
        Me.lblTSURUYA.Text = "TSURUYA>どうにょろ？"
        '
        'Splash
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.SystemColors.ControlText
        Me.ClientSize = New System.Drawing.Size(120, 152)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblTSURUYA)
        Me.Controls.Add(Me.TSURUYA)
        Me.Controls.Add(Me.lblYUKI)
        Me.Controls.Add(Me.YUKI)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "Splash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmproperty
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmproperty))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.tableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chksyou = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkspl = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chktani = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chktsu = New System.Windows.Forms.CheckBox()
        Me.tableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCan = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.groupBox7 = New System.Windows.Forms.GroupBox()
        Me.chkmov = New System.Windows.Forms.CheckBox()
        Me.groupBox8 = New System.Windows.Forms.GroupBox()
        Me.chkasc = New System.Windows.Forms.CheckBox()
        Me.tableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.tableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblVer = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ttpver = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkfade = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.panel1.SuspendLayout()
        Me.tableLayoutPanel4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tableLayoutPanel6.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tableLayoutPanel5.SuspendLayout()
        Me.groupBox7.SuspendLayout()
        Me.groupBox8.SuspendLayout()
        Me.tableLayoutPanel2.SuspendLayout()
        Me.tableLayoutPanel1.SuspendLayout()
        Me.tableLayoutPanel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox1.Location = New System.Drawing.Point(12, 7)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(225, 19)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(140, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(74, 23)
        Me.btnOK.TabIndex = 17
        Me.btnOK.Text = "エンター"
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me.tableLayoutPanel4)
        Me.panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel1.Location = New System.Drawing.Point(3, 53)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(605, 266)
        Me.panel1.TabIndex = 26
        '
        'tableLayoutPanel4
        '
        Me.tableLayoutPanel4.ColumnCount = 2
        Me.tableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tableLayoutPanel4.Controls.Add(Me.GroupBox1, 0, 3)
        Me.tableLayoutPanel4.Controls.Add(Me.GroupBox6, 1, 0)
        Me.tableLayoutPanel4.Controls.Add(Me.GroupBox3, 0, 2)
        Me.tableLayoutPanel4.Controls.Add(Me.GroupBox4, 1, 1)
        Me.tableLayoutPanel4.Controls.Add(Me.GroupBox5, 1, 2)
        Me.tableLayoutPanel4.Controls.Add(Me.tableLayoutPanel5, 1, 4)
        Me.tableLayoutPanel4.Controls.Add(Me.groupBox7, 0, 0)
        Me.tableLayoutPanel4.Controls.Add(Me.groupBox8, 0, 1)
        Me.tableLayoutPanel4.Controls.Add(Me.GroupBox2, 1, 3)
        Me.tableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.tableLayoutPanel4.Name = "tableLayoutPanel4"
        Me.tableLayoutPanel4.RowCount = 5
        Me.tableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.tableLayoutPanel4.Size = New System.Drawing.Size(605, 266)
        Me.tableLayoutPanel4.TabIndex = 26
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tableLayoutPanel6)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 174)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(296, 51)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "YUKI.N>わたしはどのように言語化したらいいか。"
        '
        'tableLayoutPanel6
        '
        Me.tableLayoutPanel6.ColumnCount = 2
        Me.tableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tableLayoutPanel6.Controls.Add(Me.Button1, 1, 0)
        Me.tableLayoutPanel6.Controls.Add(Me.TextBox1, 0, 0)
        Me.tableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tableLayoutPanel6.Location = New System.Drawing.Point(3, 15)
        Me.tableLayoutPanel6.Name = "tableLayoutPanel6"
        Me.tableLayoutPanel6.RowCount = 1
        Me.tableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayoutPanel6.Size = New System.Drawing.Size(290, 33)
        Me.tableLayoutPanel6.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button1.Location = New System.Drawing.Point(258, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.TabStop = False
        Me.Button1.Text = "..."
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chksyou)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(305, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(297, 51)
        Me.GroupBox6.TabIndex = 25
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "YUKI.N>これは緊急脱出プログラムである。"
        '
        'chksyou
        '
        Me.chksyou.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chksyou.Location = New System.Drawing.Point(3, 15)
        Me.chksyou.Name = "chksyou"
        Me.chksyou.Size = New System.Drawing.Size(291, 33)
        Me.chksyou.TabIndex = 0
        Me.chksyou.Text = "涼宮ハルヒの消失 第三章 + 第四章"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkspl)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 117)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(296, 51)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "YUKI.N>空間に入る瞬間にわたしが必要か。"
        '
        'chkspl
        '
        Me.chkspl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkspl.Location = New System.Drawing.Point(3, 15)
        Me.chkspl.Name = "chkspl"
        Me.chkspl.Size = New System.Drawing.Size(290, 33)
        Me.chkspl.TabIndex = 2
        Me.chkspl.Text = "頼む"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chktani)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(305, 60)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(297, 51)
        Me.GroupBox4.TabIndex = 22
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "TANIGUCHI>WAWAWA忘れ物～"
        '
        'chktani
        '
        Me.chktani.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chktani.Location = New System.Drawing.Point(3, 15)
        Me.chktani.Name = "chktani"
        Me.chktani.Size = New System.Drawing.Size(291, 33)
        Me.chktani.TabIndex = 0
        Me.chktani.Text = "ごゆっくり！"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chktsu)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(305, 117)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(297, 51)
        Me.GroupBox5.TabIndex = 23
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "TSURUYA>へたっぴ焼きそば"
        '
        'chktsu
        '
        Me.chktsu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chktsu.Location = New System.Drawing.Point(3, 15)
        Me.chktsu.Name = "chktsu"
        Me.chktsu.Size = New System.Drawing.Size(291, 33)
        Me.chktsu.TabIndex = 0
        Me.chktsu.Text = "よろしくにょろ"
        '
        'tableLayoutPanel5
        '
        Me.tableLayoutPanel5.ColumnCount = 4
        Me.tableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tableLayoutPanel5.Controls.Add(Me.btnCan, 3, 0)
        Me.tableLayoutPanel5.Controls.Add(Me.btnOK, 2, 0)
        Me.tableLayoutPanel5.Controls.Add(Me.Label2, 1, 0)
        Me.tableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tableLayoutPanel5.Location = New System.Drawing.Point(305, 231)
        Me.tableLayoutPanel5.Name = "tableLayoutPanel5"
        Me.tableLayoutPanel5.RowCount = 1
        Me.tableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayoutPanel5.Size = New System.Drawing.Size(297, 32)
        Me.tableLayoutPanel5.TabIndex = 0
        '
        'btnCan
        '
        Me.btnCan.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCan.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCan.Location = New System.Drawing.Point(220, 4)
        Me.btnCan.Name = "btnCan"
        Me.btnCan.Size = New System.Drawing.Size(74, 23)
        Me.btnCan.TabIndex = 18
        Me.btnCan.Text = "やめる"
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(60, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 32)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Ready?"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'groupBox7
        '
        Me.groupBox7.Controls.Add(Me.chkmov)
        Me.groupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupBox7.Location = New System.Drawing.Point(3, 3)
        Me.groupBox7.Name = "groupBox7"
        Me.groupBox7.Size = New System.Drawing.Size(296, 51)
        Me.groupBox7.TabIndex = 26
        Me.groupBox7.TabStop = False
        Me.groupBox7.Text = "YUKI.N>動画空間"
        '
        'chkmov
        '
        Me.chkmov.AutoSize = True
        Me.chkmov.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkmov.Location = New System.Drawing.Point(3, 15)
        Me.chkmov.Name = "chkmov"
        Me.chkmov.Size = New System.Drawing.Size(290, 33)
        Me.chkmov.TabIndex = 0
        Me.chkmov.Text = "涼宮ハルヒの憂鬱 第6話 「涼宮ハルヒの憂鬱Ⅵ」"
        Me.chkmov.UseVisualStyleBackColor = True
        '
        'groupBox8
        '
        Me.groupBox8.Controls.Add(Me.chkasc)
        Me.groupBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupBox8.Location = New System.Drawing.Point(3, 60)
        Me.groupBox8.Name = "groupBox8"
        Me.groupBox8.Size = New System.Drawing.Size(296, 51)
        Me.groupBox8.TabIndex = 27
        Me.groupBox8.TabStop = False
        Me.groupBox8.Text = "YUKI.N>文字空間"
        '
        'chkasc
        '
        Me.chkasc.AutoSize = True
        Me.chkasc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkasc.Location = New System.Drawing.Point(3, 15)
        Me.chkasc.Name = "chkasc"
        Me.chkasc.Size = New System.Drawing.Size(290, 33)
        Me.chkasc.TabIndex = 0
        Me.chkasc.Text = "涼宮ハルヒの憂鬱 第七章"
        Me.chkasc.UseVisualStyleBackColor = True
        '
        'tableLayoutPanel2
        '
        Me.tableLayoutPanel2.ColumnCount = 1
        Me.tableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tableLayoutPanel2.Controls.Add(Me.tableLayoutPanel1, 0, 1)
        Me.tableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.tableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.tableLayoutPanel2.Name = "tableLayoutPanel2"
        Me.tableLayoutPanel2.RowCount = 2
        Me.tableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tableLayoutPanel2.Size = New System.Drawing.Size(605, 44)
        Me.tableLayoutPanel2.TabIndex = 29
        '
        'tableLayoutPanel1
        '
        Me.tableLayoutPanel1.ColumnCount = 2
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 82.24756!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.75244!))
        Me.tableLayoutPanel1.Controls.Add(Me.lblVer, 1, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.Label4, 0, 0)
        Me.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tableLayoutPanel1.Location = New System.Drawing.Point(3, 25)
        Me.tableLayoutPanel1.Name = "tableLayoutPanel1"
        Me.tableLayoutPanel1.RowCount = 1
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tableLayoutPanel1.Size = New System.Drawing.Size(599, 16)
        Me.tableLayoutPanel1.TabIndex = 28
        '
        'lblVer
        '
        Me.lblVer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVer.Location = New System.Drawing.Point(495, 0)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(101, 16)
        Me.lblVer.TabIndex = 20
        Me.lblVer.Text = "Ver.0.0.0.0"
        Me.lblVer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(486, 16)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Coded by melteria。"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(599, 22)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "YUKI.N>閉鎖空間移動プログラム。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tableLayoutPanel3
        '
        Me.tableLayoutPanel3.ColumnCount = 1
        Me.tableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayoutPanel3.Controls.Add(Me.panel1, 0, 1)
        Me.tableLayoutPanel3.Controls.Add(Me.tableLayoutPanel2, 0, 0)
        Me.tableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.tableLayoutPanel3.Name = "tableLayoutPanel3"
        Me.tableLayoutPanel3.RowCount = 2
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayoutPanel3.Size = New System.Drawing.Size(611, 322)
        Me.tableLayoutPanel3.TabIndex = 31
        '
        'FontDialog1
        '
        Me.FontDialog1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        '
        'ttpver
        '
        Me.ttpver.IsBalloon = True
        Me.ttpver.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttpver.ToolTipTitle = "バージョン情報"
        '
        'chkfade
        '
        Me.chkfade.AutoSize = True
        Me.chkfade.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkfade.Location = New System.Drawing.Point(3, 15)
        Me.chkfade.Name = "chkfade"
        Me.chkfade.Size = New System.Drawing.Size(291, 33)
        Me.chkfade.TabIndex = 28
        Me.chkfade.Text = "フェードアウトする"
        Me.chkfade.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkfade)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(305, 174)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(297, 51)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "閉鎖空間脱出時"
        '
        'frmproperty
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(611, 322)
        Me.Controls.Add(Me.tableLayoutPanel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmproperty"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "YUKI.N>また図書館へ"
        Me.panel1.ResumeLayout(False)
        Me.tableLayoutPanel4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tableLayoutPanel6.ResumeLayout(False)
        Me.tableLayoutPanel6.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.tableLayoutPanel5.ResumeLayout(False)
        Me.groupBox7.ResumeLayout(False)
        Me.groupBox7.PerformLayout()
        Me.groupBox8.ResumeLayout(False)
        Me.groupBox8.PerformLayout()
        Me.tableLayoutPanel2.ResumeLayout(False)
        Me.tableLayoutPanel1.ResumeLayout(False)
        Me.tableLayoutPanel3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Private WithEvents TextBox1 As System.Windows.Forms.TextBox
    Private WithEvents btnOK As System.Windows.Forms.Button
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents tableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents tableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents Button1 As System.Windows.Forms.Button
    Private WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Private WithEvents chksyou As System.Windows.Forms.CheckBox
    Private WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents chkspl As System.Windows.Forms.CheckBox
    Private WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents chktani As System.Windows.Forms.CheckBox
    Private WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Private WithEvents chktsu As System.Windows.Forms.CheckBox
    Private WithEvents tableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents btnCan As System.Windows.Forms.Button
    Private WithEvents groupBox7 As System.Windows.Forms.GroupBox
    Private WithEvents chkmov As System.Windows.Forms.CheckBox
    Private WithEvents groupBox8 As System.Windows.Forms.GroupBox
    Private WithEvents chkasc As System.Windows.Forms.CheckBox
    Private WithEvents tableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents tableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents lblVer As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents tableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ttpver As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkfade As System.Windows.Forms.CheckBox
End Class

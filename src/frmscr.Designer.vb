<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmscr
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblmain As System.Windows.Forms.Label
    Friend WithEvents tmrblink As System.Windows.Forms.Timer
    Friend WithEvents tmrBackBuffer As System.Windows.Forms.Timer
    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmscr))
        Me.lblmain = New System.Windows.Forms.Label()
        Me.tmrBackBuffer = New System.Windows.Forms.Timer(Me.components)
        Me.tmrblink = New System.Windows.Forms.Timer(Me.components)
        Me.tmrmain = New System.Windows.Forms.Timer(Me.components)
        Me.tmrFade = New System.Windows.Forms.Timer(Me.components)
        Me.tmrbreakch = New System.Windows.Forms.Timer(Me.components)
        Me.closefa = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblmain
        '
        Me.lblmain.BackColor = System.Drawing.Color.Black
        Me.lblmain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.lblmain.Location = New System.Drawing.Point(12, 9)
        Me.lblmain.Name = "lblmain"
        Me.lblmain.Padding = New System.Windows.Forms.Padding(40)
        Me.lblmain.Size = New System.Drawing.Size(100, 23)
        Me.lblmain.TabIndex = 0
        '
        'tmrBackBuffer
        '
        Me.tmrBackBuffer.Enabled = True
        Me.tmrBackBuffer.Interval = 10
        '
        'tmrblink
        '
        Me.tmrblink.Enabled = True
        Me.tmrblink.Interval = 300
        '
        'tmrmain
        '
        '
        'tmrFade
        '
        '
        'tmrbreakch
        '
        Me.tmrbreakch.Interval = 200
        '
        'closefa
        '
        Me.closefa.Interval = 50
        '
        'frmscr
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(135, 66)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblmain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmscr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrmain As System.Windows.Forms.Timer
    Friend WithEvents tmrFade As System.Windows.Forms.Timer
    Friend WithEvents closefa As System.Windows.Forms.Timer
    Friend WithEvents tmrbreakch As System.Windows.Forms.Timer
End Class

''' <summary>
''' Shows as a modal splash before the screen saver, and its timer hides and closes it so Main can
''' go on to the next form. On load it takes the width of YUKI and sometimes moves TSURUYA and its
''' label.
''' </summary>
Public Class Splash

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        '初期化を InitializeComponent() 呼び出しの後で追加します。

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Visible = False
        Me.Close()
    End Sub

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = New Size(YUKI.Width, Me.Size.Height)
        Dim rnd As New Random
        Dim r As Integer = rnd.Next(100)
        ' rnd.Next(100) gives 0 to 99, so r from 33 to 65 (34 of 100 values) moves TSURUYA and its
        ' label to the left edge. Every other value keeps the designer layout.
        If 0 <= r And r < 33 Then
        ElseIf 33 <= r And r < 66 Then
            TSURUYA.Location = New Point(0, 0)
            lblTSURUYA.Location = New Point(0, lblTSURUYA.Top)
        End If
    End Sub
End Class

''' <summary>
''' Acts as the program entry point and picks a mode from the first two characters of the first
''' argument. "/s" shows an optional splash and then the full-screen form, both modal and topmost.
''' "/c" or no argument opens the settings form, and any other prefix shows nothing. If another
''' process with the same name is already running, it returns at once.
''' </summary>
Module Module1
    Public ini As New IniFileHandler("YUKI_N.ini", "DisconnectedPlace")
    <STAThread()> _
    Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()
        If PrevInstance() Then
            Return
        End If
        If args.Length > 0 Then
            Select Case args(0).Substring(0, 2)
                Case "/s", "/S"
                    ' A missing "yuki" key defaults to True, so the splash shows unless the ini
                    ' turns it off.
                    Dim yuki As Boolean = ini.GetProfileBoolean("main", "yuki", True)
                    If yuki Then
                        Dim spl As New Splash
                        spl.TopMost = True
                        spl.ShowInTaskbar = False
                        spl.ShowDialog()
                    End If
                    Dim scr As New frmscr
                    scr.TopMost = True
                    scr.ShowInTaskbar = False
                    scr.ShowDialog()
                Case "/c", "/C"
                    Dim frm As New frmproperty()
                    frm.ShowDialog()
            End Select
        Else
            Dim frm As New frmproperty()
            frm.ShowDialog()
        End If
    End Sub
    Public Function PrevInstance() As Boolean
        Dim P As String = System.Diagnostics.Process.GetCurrentProcess.ProcessName
        ' The count includes the current process, so more than one means another instance already
        ' exists.
        If System.Diagnostics.Process.GetProcessesByName(P).Length > 1 Then
            Return True
        End If
        Return False
    End Function
End Module

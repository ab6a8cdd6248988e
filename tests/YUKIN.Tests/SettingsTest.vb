Imports System.Reflection

' The forms share Module1's ini and the settings file, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests that go through Module1's ini. Its settings folder is a new temporary one,
''' set before Module1 is first touched; each test writes the settings file it needs where the
''' program reads it.
''' </summary>
Public MustInherit Class SettingsTest
    Shared Sub New()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Path.GetTempPath(), "yukin-tests-" & Guid.NewGuid().ToString("N")))
    End Sub

    Protected Shared Sub WriteSettings(ByVal ParamArray lines() As String)
        File.WriteAllLines(ini.GetProfilePath, lines)
    End Sub

    Protected Shared Function ReadSettings() As String
        Return File.ReadAllText(ini.GetProfilePath)
    End Function

    ''' <summary>A private field, or a private WithEvents control, of a form.</summary>
    Protected Shared Function GetMember(ByVal obj As Object, ByVal name As String) As Object
        Dim f As FieldInfo = obj.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        If f IsNot Nothing Then Return f.GetValue(obj)
        Return obj.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(obj, Nothing)
    End Function

    Protected Shared Sub SetField(ByVal obj As Object, ByVal name As String, ByVal value As Object)
        obj.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(obj, value)
    End Sub

    ''' <summary>Calls a private handler of a form as its event would.</summary>
    Protected Shared Sub Raise(ByVal obj As Object, ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        obj.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(obj, New Object() {obj, If(e, EventArgs.Empty)})
    End Sub
End Class

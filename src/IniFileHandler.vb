Option Explicit On
Imports System.Runtime.InteropServices
Imports System.Security
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Drawing
Imports System.Drawing.ColorTranslator

''' <summary>
''' Wraps the ANSI kernel32 profile calls around one file path fixed at construction. Ansi
''' marshaling converts strings through the system code page, so characters outside it do not
''' survive a round trip.
''' </summary>
Public Class IniFileHandler

#Region "Win32 API Calls"

    ''' <summary>
    ''' The GetPrivateProfileString function retrieves a string from the specified section in an initialization file.
    ''' </summary>
    ''' <param name="lpAppName">The name of the section containing the key name. If lpAppName is null, the GetPrivateProfileString function copies all section names in the file to the supplied buffer.</param>
    ''' <param name="lpKeyName">The name of the key whose value is to be retrieved. This value is in the form of a string; The GetPrivateProfileInt function is used to retrieve integer values. If lpKeyName is null, all key names in the section specified by the lpAppName parameter are copied to the buffer specified by the lpReturnedString parameter.</param>
    ''' <param name="lpDefault">A default string. If the lpKeyName key cannot be found in the initialization file, GetPrivateProfileString copies the default string to the lpReturnedString buffer. If this parameter is null, the default is an empty string, "".</param>
    ''' <param name="lpReturnedString">A pointer to the buffer that receives the retrieved string.</param>
    ''' <param name="nSize">The size of the buffer pointed to by the lpReturnedString parameter, in characters.</param>
    ''' <param name="lpFileName">The name of the initialization file. If this parameter does not contain a full path to the file, the system searches for the file in the Windows directory.</param>
    ''' <returns>The return value is the number of characters copied to the buffer, not including the terminating null character.</returns>
    <SuppressUnmanagedCodeSecurity()> _
    Private Declare Ansi Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' The GetPrivateProfileString function retrieves a string from the specified section in an initialization file. 
    ''' </summary>
    ''' <param name="lpAppName">The name of the section containing the key name. If lpAppName is null, the GetPrivateProfileString function copies all section names in the file to the supplied buffer.</param>
    ''' <param name="lpKeyName">The name of the key whose value is to be retrieved. This value is in the form of a string; The GetPrivateProfileInt function is used to retrieve integer values. If lpKeyName is null, all key names in the section specified by the lpAppName parameter are copied to the buffer specified by the lpReturnedString parameter.</param>
    ''' <param name="lpDefault">A default string. If the lpKeyName key cannot be found in the initialization file, GetPrivateProfileString copies the default string to the lpReturnedString buffer. If this parameter is null, the default is an empty string, "".</param>
    ''' <param name="lpReturnedString">A pointer to the buffer that receives the retrieved string.</param>
    ''' <param name="nSize">The size of the buffer pointed to by the lpReturnedString parameter, in characters.</param>
    ''' <param name="lpFileName">The name of the initialization file. If this parameter does not contain a full path to the file, the system searches for the file in the Windows directory.</param>
    ''' <returns>The return value is the number of characters copied to the buffer, not including the terminating null character.</returns>
    <SuppressUnmanagedCodeSecurity()> _
    Private Declare Ansi Function GetPrivateProfileStringByByteArray Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString() As Byte, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' The GetPrivateProfileInt function retrieves an integer associated with a key in the specified section of an initialization file. This function is provided for compatibility with 16-bit Windows-based applications. Win32-based applications should store initialization information in the registry.
    ''' </summary>
    ''' <param name="lpAppName">The name of the section in the initialization file.</param>
    ''' <param name="lpKeyName">The name of the key whose integer value is to be retrieved.</param>
    ''' <param name="nDefault">The default value to return if key name cannot be found in the initialization file. </param>
    ''' <param name="lpFileName">The name of the initialization file. This parameter must specify the full path to the initialization file. If it does not, the system searches the Windows directory for the file. It does not search the directories listed in the PATH environment variable.</param>
    ''' <returns>The return value is the integer equivalent of the string following the specified key name in the specified initialization file. If the key is not found, the return value is the specified default value. If the value of the key is less than zero, the return value is zero.</returns>
    <SuppressUnmanagedCodeSecurity()> _
    Private Declare Ansi Function GetPrivateProfileInt Lib "KERNEL32.DLL" Alias "GetPrivateProfileIntA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' The WritePrivateProfileString function copies a string into the specified section of an initialization file. 
    ''' </summary>
    ''' <param name="lpAppName">Points to a null-terminated string containing the name of the section to which the string will be copied. If the section does not exist, it is created. The name of the section is case-independent; the string can be any combination of uppercase and lowercase letters.</param>
    ''' <param name="lpKeyName">Points to a null-terminated string containing the name of the key to be associated with a string. If the key does not exist in the specified section, it is created. If this parameter is NULL, the entire section, including all entries within the section, is deleted. </param>
    ''' <param name="lpString">Points to a null-terminated string to be written to the file. If this parameter is NULL, the key pointed to by the lpKeyName parameter is deleted. </param>
    ''' <param name="lpFileName">Points to a null-terminated string that names the initialization file. If this parameter does not contain a full path to the file, the system searches for the file in the Windows directory.</param>
    ''' <returns>If the function successfully copies the string to the initialization file, the return value is true. If the function fails, or if it flushes the cached version of the most recently accessed initialization file, the return value is false.</returns>
    <SuppressUnmanagedCodeSecurity()> _
    Private Declare Ansi Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

#End Region

#Region "Variable declarations"

    ''' <summary>
    ''' Protected, so a derived class may point the handler at another file.
    ''' </summary>
    Protected sIniFilePath As String
#End Region

#Region "Constructors"

    ''' <summary>Creates a new IniProfile object to access the ini file. The file has the same name as the application and resides in the current folder.<para/>
    ''' ini file: PATH & Appname</summary>
    Public Sub New()
        ' The current directory, not the executable's folder, joined with the assembly name
        ' without any extension: for app.exe the file is named "app". Being a full path, it keeps
        ' the API from searching the Windows directory.
        sIniFilePath = Path.Combine(Directory.GetCurrentDirectory(), System.IO.Path.GetFileNameWithoutExtension(Assembly.GetExecutingAssembly.Location()))

    End Sub

    ''' <summary>Creates a new IniProfile object to access the ini file. The file resides in the standard ApplicationDataDirectory path.<para/>
    ''' ini File: APPDATA & AppName & "\" & FileName</summary>
    ''' <param name="sFileName">A file name inclusive in the ApplicationDataDirectory path or without path, in that case the ini file will reside in the standard ApplicationData + APPNAME folder.</param>
    Public Sub New(ByVal sFileName As String, ByVal sAppName As String)
        ' Save default inifilename for all applications
        If sAppName IsNot "" Then
            Dim sPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), sAppName)
            If Not Directory.Exists(sPath) = True Then Directory.CreateDirectory(sPath)
            ' When sFileName is rooted, Path.Combine returns it unchanged, and the folder created
            ' above goes unused.
            sIniFilePath = Path.Combine(sPath, sFileName)
        Else
            MsgBox("iniファイルエラー")
        End If
    End Sub

#End Region

#Region "Ini file read and write."

    ''' <summary>Returns the string value specified by KeyName within the Appname section in the INI-file.</summary>
    Default Public ReadOnly Property GetProfileString(ByVal AppName As String, ByVal KeyName As String, _
            Optional ByVal DefaultValue As String = "") As String
        Get
            ' Values longer than 1023 characters come back cut to fit this buffer.
            Dim sTemp As New StringBuilder(1024)
            ' Get the string.
            GetPrivateProfileString(AppName, KeyName, DefaultValue, sTemp, sTemp.Capacity(), sIniFilePath)
            ' A missing key yields DefaultValue. StringBuilder marshaling stops at the first null
            ' character. So the null-separated name lists returned when AppName or KeyName is
            ' Nothing come back as their first entry only.
            Return sTemp.ToString
        End Get
    End Property

    ''' <summary>Returns the integer value specified by KeyName within the Appname section in the INI-file.</summary>
    Public ReadOnly Property GetProfileInt(ByVal AppName As String, ByVal KeyName As String, _
            Optional ByVal DefaultValue As Integer = 0) As Integer
        Get
            ' Get the value. A missing key gives DefaultValue. A value that does not start with
            ' digits gives 0; leading digits are read, so "12abc" gives 12.
            Return GetPrivateProfileInt(AppName, KeyName, DefaultValue, sIniFilePath)
        End Get
    End Property


    ''' <summary>Returns the boolean value specified by KeyName within the Appname section in the INI-file.</summary>
    Public ReadOnly Property GetProfileBoolean(ByVal AppName As String, ByVal KeyName As String, _
            ByVal DefaultValue As Boolean) As Boolean
        Get
            Dim sTemp As New StringBuilder(1024)
            Dim sVal As String
            ' The default goes in as text, so a missing key passes through the same test below.
            If DefaultValue = True Then
                GetPrivateProfileString(AppName, KeyName, "TRUE", sTemp, sTemp.Capacity, sIniFilePath)
            Else
                GetPrivateProfileString(AppName, KeyName, "FALSE", sTemp, sTemp.Capacity, sIniFilePath)
            End If

            sVal = sTemp.ToString.ToUpper

            ' Case is ignored, and only TRUE, 1 and YES count as True. An empty value or other
            ' text such as ON gives False, even when DefaultValue is True.
            If sVal = "TRUE" Or sVal = "1" Or sVal = "YES" Then
                Return True
            Else
                Return False
            End If

        End Get
    End Property
    ''' <summary>
    ''' Reads a color stored in HTML form and falls back to DefaultValue when the stored text cannot
    ''' be parsed.
    ''' </summary>
    Public ReadOnly Property GetProfileColor(ByVal AppName As String, ByVal KeyName As String, _
            ByVal DefaultValue As Color) As Color
        Get
            Dim sTemp As New StringBuilder(1024)
            ' Get the value.
            Try
                ' ToHtml gives a color name or #RRGGBB that FromHtml reads back, so a missing key
                ' returns DefaultValue. The alpha channel is not kept.
                Dim sDefault As String = ColorTranslator.ToHtml(DefaultValue)
                GetPrivateProfileString(AppName, KeyName, sDefault, sTemp, sTemp.Capacity(), sIniFilePath)
                ' An empty value yields Color.Empty, not DefaultValue. Only text that FromHtml
                ' cannot parse reaches the Catch.
                Return ColorTranslator.FromHtml(sTemp.ToString)
            Catch ex As Exception
                Console.WriteLine("GetProfileColor(), Invalid param. param=" + sTemp.ToString)
                Return DefaultValue
            End Try
        End Get
    End Property
    ''' <summary>Writes the string Value to the INI file with the specified keyname and AppName.</summary>
    Public Sub SetProfileString(ByVal AppName As String, ByVal KeyName As String, ByVal Value As String)
        ' The API result is discarded, so callers get no sign of a failed write.
        ' Write the string.
        WritePrivateProfileString(AppName, KeyName, Value, sIniFilePath)
    End Sub

    ''' <summary>Writes the integer Value to the INI file with the specified keyname and AppName.</summary>
    Public Sub SetProfileInt(ByVal AppName As String, ByVal KeyName As String, ByVal Value As Integer)
        ' Write the string. Str puts a leading space before non-negative numbers: 42 is written as
        ' " 42", and -42 as "-42".
        WritePrivateProfileString(AppName, KeyName, Str(Value), sIniFilePath)
    End Sub

    ''' <summary>Gets the full path and filename of the initialization file with which which this object was instantiated.</summary>
    Public ReadOnly Property GetProfilePath() As String
        Get
            Return sIniFilePath
        End Get
    End Property

#End Region

End Class

Imports Microsoft.Win32

Public Module modMain

    Public InsDate As Date
    Public Registered As Boolean
    Public RegisteredName As String
    Public SaveLocation As String
    Public Interval As Integer
    Public ReportName As String

    Public Sub Main(ByVal args() As String)
        Const key As String = "HKEY_CURRENT_USER\Software\Landaren\SnapLogger"
        ' The trial begins on the first run.
        If Registry.GetValue(key, "InsDate", Nothing) Is Nothing Then
            SetRegValue(Registry.CurrentUser, "Software\Landaren\SnapLogger", "InsDate", Today.ToString("yyyy-MM-dd"))
        End If
        InsDate = CDate(Registry.GetValue(key, "InsDate", Nothing))
        RegisteredName = Registry.GetValue(key, "Name", "")
        Registered = (Registry.GetValue(key, "RegNo", "") = KeyGen(RegisteredName))
        SaveLocation = Registry.GetValue(key, "SaveLocation", Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SnapLogger")
        Interval = Registry.GetValue(key, "Interval", 30)
        ReportName = If(args.Length > 0, args(0), "Application Usage Report")

        If Not Registered Then
            Dim f As New frmRegister
            f.ShowDialog()
        End If
        Application.Run(New frmReports)
    End Sub

    ''' <summary>
    ''' Works out the registration number of a name in the masked box's form 0000-0000-0000-0000:
    ''' every character of the name feeds one running value, from which the sixteen digits are drawn.
    ''' </summary>
    Public Function KeyGen(ByVal name As String) As String
        Dim n As Long = 7919
        For Each c As Char In name
            n = (n * 131 + AscW(c)) Mod 99991
        Next
        Dim s As String = ""
        For i As Integer = 1 To 16
            n = (n * 7331 + i) Mod 99991
            s &= CStr(n Mod 10)
            If i Mod 4 = 0 And i < 16 Then s &= "-"
        Next
        Return s
    End Function

    ''' <summary>
    ''' Writes one value under root\subKey, creating the key when it is missing.
    ''' </summary>
    Public Sub SetRegValue(ByVal root As RegistryKey, ByVal subKey As String, ByVal name As String, ByVal value As Object)
        Using k As RegistryKey = root.CreateSubKey(subKey)
            k.SetValue(name, value)
        End Using
    End Sub
End Module

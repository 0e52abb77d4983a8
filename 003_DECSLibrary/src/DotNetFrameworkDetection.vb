' Reports which .NET Framework 1.0 and 1.1 releases and service packs are on the machine by
' reading keys under HKEY_LOCAL_MACHINE. GetVersions is the only public entry point: it runs the
' private installed-checks first and asks for a service-pack level only for a framework found
' installed, building a multi-line report string. For 1.0 the key holding the service-pack version
' depends on whether GetSystemMetrics reports a Tablet PC or Media Center system. It raises events
' when 1.1 is missing or has no service pack, so a caller can react as well as use the returned
' text.
#Region " Imports "
Imports Microsoft.Win32
#End Region

Public Class DotNetFrameworkDetection

#Region " Constants "
    ''' <summary>
    ''' System-metric indices passed to GetSystemMetrics; a nonzero result for either marks the
    ''' system as Tablet PC or Media Center.
    ''' </summary>
    Private Const _SM_TABLETPC As Integer = &H56
    Private Const _SM_MEDIACENTER As Integer = &H57

    Private Const _NET_FX_10_REG_KEY_NAME As String = "Software\Microsoft\.NETFramework\Policy\v1.0"
    Private Const _NET_FX_10_REG_KEY_VALUE As String = "3705"
    ''' <summary>
    ''' Two alternative keys for the 1.0 service-pack version; GetNetfx10SPLevel reads the OCM one
    ''' on Tablet PC or Media Center systems and the MSI one otherwise.
    ''' </summary>
    Private Const _NET_FX_10_SPx_MSI_REG_KEY_NAME As String = "Software\Microsoft\Active Setup\Installed Components\{78705f0d-e8db-4b2d-8193-982bdda15ecd}"
    Private Const _NET_FX_10_SPx_OCM_REG_KEY_NAME As String = "Software\Microsoft\Active Setup\Installed Components\{FDC11A6F-17D1-48f9-9EA3-9051954BAA24}"
    Private Const _NET_FX_10_SPx_REG_KEY_VALUE As String = "Version"

    ''' <summary>
    ''' Both 1.1 constants name the same key: its Install value says whether 1.1 is present and its
    ''' SP value holds the service-pack number.
    ''' </summary>
    Private Const _NET_FX_11_REG_KEY_NAME As String = "Software\Microsoft\NET Framework Setup\NDP\v1.1.4322"
    Private Const _NET_FX_11_SPx_REG_KEY_NAME As String = "Software\Microsoft\NET Framework Setup\NDP\v1.1.4322"
    Private Const _NET_FX_11_REG_KEY_VALUE As String = "Install"
    Private Const _NET_FX_11_SPx_REG_KEY_VALUE As String = "SP"
#End Region

#Region " Constructor & declarations "
    ' Fetch a system metric. 
    Private Declare Auto Function GetSystemMetrics Lib "user32" Alias "GetSystemMetrics" (ByVal value As Integer) As Integer

    Public Event UpdateLog(ByVal message As String)
    ''' <summary>
    ''' Both events are raised synchronously inside GetVersions, so handlers run on the calling
    ''' thread before the report is returned.
    ''' </summary>
    Public Event DotNetFramework11NotInstalled()
    Public Event DotNetFramework11Sp1NotInstalled()
#End Region

#Region " Methods and functions "
    Public Function GetVersions() As String
        ' -1 means level unknown; it is replaced only for a framework that is installed.
        Dim netfx10Level As Integer = -1
        Dim netfx11Level As Integer = -1
        Dim netfx10Installed As Boolean = IsNetfx10Installed()
        Dim netfx11Installed As Boolean = IsNetfx11Installed()
        ' Assigning to the function name seeds the return value; each of the two blocks below
        ' appends exactly one line, so the result is the heading plus two lines.
        GetVersions = "======= .NET Framework Installation ======="
        If netfx10Installed Then
            netfx10Level = GetNetfx10SPLevel()
            ' A level of 0 and the -1 returned for a missing or malformed version value both
            ' produce the no-service-packs line.
            If netfx10Level > 0 Then
                GetVersions &= vbNewLine & String.Format(".NET Framework 1.0 SP{0} is installed.", netfx10Level)
            Else
                GetVersions &= vbNewLine & ".NET Framework 1.0 is installed with no service packs."
            End If
        Else
            GetVersions &= vbNewLine & ".NET Framework 1.0 is not installed."
        End If
        If netfx11Installed Then
            netfx11Level = GetNetfx11SPLevel()
            If netfx11Level > 0 Then
                GetVersions &= vbNewLine & String.Format(".NET Framework 1.1 SP{0} is installed.", _
                                netfx11Level)
            Else
                GetVersions &= vbNewLine & ".NET Framework 1.1 is installed with no service packs."
                ' Raised for 0 and also for -1, for example when the SP value is absent from the
                ' key.
                RaiseEvent DotNetFramework11Sp1NotInstalled()
            End If
        Else
            GetVersions &= vbNewLine & ".NET Framework 1.1 is not installed."
            RaiseEvent DotNetFramework11NotInstalled()
        End If
    End Function

    Private Function IsNetfx10Installed() As Boolean
        Dim regKey As RegistryKey = Nothing

        ' Opened read-only; a missing key means the framework counts as not installed.
        regKey = Registry.LocalMachine.OpenSubKey(_NET_FX_10_REG_KEY_NAME, False)
        If (regKey Is Nothing) Then
            Return False
        End If
        ' An absent value yields the empty-string default, so only a non-empty value counts as
        ' installed.
        Dim installed As String = regKey.GetValue(_NET_FX_10_REG_KEY_VALUE, "")
        regKey.Close()
        Return installed.Length > 0
    End Function

    Private Function IsNetfx11Installed() As Boolean
        Dim regKey As RegistryKey = Nothing
        regKey = Registry.LocalMachine.OpenSubKey(_NET_FX_11_REG_KEY_NAME, False)
        If (regKey Is Nothing) Then
            Return False
        End If
        ' The value is converted to Integer and only exactly 1 counts; 0, any other number or an
        ' absent value (default 0) reports not installed.
        Dim installed As Integer = regKey.GetValue(_NET_FX_11_REG_KEY_VALUE, 0)
        regKey.Close()
        Return installed = 1
    End Function

    Private Function GetNetfx10SPLevel() As Integer
        Dim SpNumber As String = Nothing
        Dim installedSpLevel As Integer = -1
        Dim regKey As RegistryKey = Nothing

        ' Picks which of the two service-pack keys to read; the version value name is the same in
        ' both.
        If IsCurrentOSTabletOrMediaCenter() Then
            regKey = Registry.LocalMachine.OpenSubKey(_NET_FX_10_SPx_OCM_REG_KEY_NAME, False)
        Else
            regKey = Registry.LocalMachine.OpenSubKey(_NET_FX_10_SPx_MSI_REG_KEY_NAME, False)
        End If

        If (regKey Is Nothing) Then
            Return installedSpLevel
        End If

        Dim installed As String = regKey.GetValue(_NET_FX_10_SPx_REG_KEY_VALUE, "")
        regKey.Close()

        ' The version string is split on commas and only a four-part value is accepted; its fourth
        ' part is converted to Integer as the level, so "1,0,0,2" gives 2. Any other shape falls
        ' through to -1, and a non-numeric fourth part throws on conversion.
        If installed.Length > 0 Then
            Dim comma() As String = Split(installed, ",")
            If comma.Length = 4 Then
                Return comma(3)
            End If
        End If

        Return installedSpLevel
    End Function

    Private Function GetNetfx11SPLevel() As Integer
        Dim regKey As RegistryKey = Nothing
        regKey = Registry.LocalMachine.OpenSubKey(_NET_FX_11_SPx_REG_KEY_NAME, False)

        If (regKey Is Nothing) Then
            Return -1
        End If

        ' An absent SP value returns the -1 default, which GetVersions treats like having no
        ' service pack.
        Dim installedSpLevel As Integer = regKey.GetValue(_NET_FX_11_SPx_REG_KEY_VALUE, -1)
        regKey.Close()

        Return installedSpLevel
    End Function

    Private Function IsCurrentOSTabletOrMediaCenter() As Boolean
        ' Either metric being nonzero is enough; AndAlso skips the second call when the first
        ' already returns nonzero.
        If GetSystemMetrics(_SM_TABLETPC) = 0 AndAlso GetSystemMetrics(_SM_MEDIACENTER) = 0 Then
            Return False
        End If
        Return True
    End Function
#End Region

End Class

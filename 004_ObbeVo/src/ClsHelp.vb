Imports ObbeVo.ClsHelp
Imports ObbeVo.ClsDatabase.SQLiteNormalizeStringForSorting
Imports ObbeVo.ClsDatabase.SQliteIF
Imports ObbeVo.ClsDatabase.SQLiteSWITCH
Imports ObbeVo.ClsDatabase.SQLiteSTRCAT
Imports ObbeVo.ClsDatabase.SQliteDateCat

Public Class ClsHelp

    ''' <summary>
    ''' These are Win32 registry constants, named as in the Windows headers, for the advapi32
    ''' functions declared below.
    ''' </summary>
    Public Const HKEY_LOCAL_MACHINE = &H80000002
    Public Const REG_SZ = 1
    Public Const REG_OPTION_NON_VOLATILE = 0L
    Public Const KEY_ALL_ACCESS = &H3F

    ''' <summary>
    ''' This is the ANSI entry point: it creates the subkey or opens it if it already exists,
    ''' returns the key handle in phkResult, and returns a Win32 status code rather than throwing.
    ''' </summary>
    Public Declare Function RegCreateKeyEx Lib "advapi32.dll" Alias _
        "RegCreateKeyExA" (ByVal hKey As Integer, _
                           ByVal lpSubKey As String, ByVal Reserved As Integer, _
                           ByVal lpClass As String, ByVal dwOptions As Integer, _
                           ByVal samDesired As Integer, _
                           ByRef lpSecurityAttributes As SECURITY_ATTRIBUTES, _
                           ByRef phkResult As Integer, _
                           ByRef lpdwDisposition As Integer) As Integer

    ''' <summary>
    ''' cbData is the size in bytes of the data passed in lpData.
    ''' </summary>
    Public Declare Function RegSetValueEx Lib "advapi32.dll" Alias "RegSetValueExA" _
        (ByVal hKey As Integer, _
         ByVal lpValueName As String, _
         ByVal Reserved As Integer, _
         ByVal dwType As Integer, _
         ByVal lpData As String, _
         ByVal cbData As Integer) As Integer

    Public Declare Function RegCloseKey Lib "advapi32.dll" (ByVal hKey As Integer) As Integer

    Public Structure SECURITY_ATTRIBUTES
        Dim nLength As Integer
        Dim lpSecurityDescriptor As Integer
        Dim bInheritHandle As Boolean
    End Structure

    ''' <summary>
    ''' Sets MaxAllowedZone under the HTML Help ItssRestrictions key in HKEY_LOCAL_MACHINE, which
    ''' controls the security zones that compiled help content may be opened from; writing under
    ''' that root normally needs administrator rights.
    ''' </summary>
    Shared Sub AllowNetHelp()

        Dim hKey As Integer
        Dim lpdwDisposition As Integer
        Dim sa As SECURITY_ATTRIBUTES

        ' The Declare calls report failure through return codes, so this Catch only sees errors
        ' such as a failed DLL load or marshalling fault.
        Try
            'Creación de la clave en Windows->HTMLHELP
            RegCreateKeyEx(HKEY_LOCAL_MACHINE, "SOFTWARE\Microsoft\HTMLHelp\1.x\ItssRestrictions", _
                           0, "", REG_OPTION_NON_VOLATILE, KEY_ALL_ACCESS, _
                           sa, hKey, lpdwDisposition)
            'Asignación de un valor a la clave
            RegSetValueEx(hKey, "MaxAllowedZone", 0, REG_SZ, "1", 1)
            ' This releases the handle that RegCreateKeyEx returned in hKey.
            RegCloseKey(hKey)

        Catch ex As Exception
        End Try

    End Sub

End Class

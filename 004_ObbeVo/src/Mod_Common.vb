''' <summary>
''' Shared helpers for the desktop app: reading settings from config.ini beside the executable,
''' showing message boxes titled with the product name, reading positional command-line arguments,
''' and enabling or disabling the main menus and child toolbars together. Each message box helper
''' restarts a stopwatch that CanClose checks, so CanClose reports False for about 1.1 seconds after
''' a dialog is dismissed. MainForm must be assigned before Img32 or EnableAll touch its controls.
''' The launcher class reads the active certificate, key path and password from the database, joins
''' them, XOR-masks them into a Base64 string and starts the external stamping program with that
''' string as an argument.
''' </summary>
Module ModCommon
    ''' <summary>
    ''' Each member's underlying value (Command = 0 through File1 = 4) is used directly as the index
    ''' into the command-line arguments in GetArgument, so reordering the members changes which
    ''' argument is read.
    ''' </summary>
    Enum EArgument
        Command
        Database
        User
        Password
        File1
    End Enum

    Public Const ZALLEREX_NAME As String = "ZalleRex"
    Public Const ZALLEREX_TIME_ATTENDANCE As String = ZALLEREX_NAME & " Reloj Checador"
    Public Const ZALLEREX_PAYROLL_WEB As String = "www.payroll-suite.example"
    Public Const ZALLEREX_TIME_ATTENDANCE_WEB As String = "www.attendance-clock.example"

    Public MainForm As frmMain = Nothing
    'Para evitar un bug raro que cierra la aplicacion cuando esta cerrando por alguna ventana flotante de Windows.
    Dim NextCloseTimer As Stopwatch

    ''' <summary>
    ''' Passed as the default to GetPrivateProfileString, so a missing key or section comes back as
    ''' this exact text; comparing against this constant separates a missing key from one set to an
    ''' empty value.
    ''' </summary>
    Public Const PRIVATE_PROFILES_STRING_NOT_FOUND As String = "I am no one, I am no one!!!"
    Declare Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileString" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As Text.StringBuilder, ByVal nSize As Int32, ByVal lpFileName As String) As Int32
    Declare Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileString" (lpAppName As String, lpKeyName As String, lpString As String, lpFileName As String) As Boolean
    ''' <summary>
    ''' Reads Name from section ZalleRexPayroll_1 of config.ini in the application directory into a
    ''' 2048-character buffer; longer values are cut off by the API, and a missing key returns
    ''' PRIVATE_PROFILES_STRING_NOT_FOUND.
    ''' </summary>
    Public Function ReadPrivateProfileString(ByVal Name As String) As String
        Dim TextoArmado As New Text.StringBuilder(2048)
        GetPrivateProfileString("ZalleRexPayroll_1", Name, PRIVATE_PROFILES_STRING_NOT_FOUND, TextoArmado, TextoArmado.Capacity, My.Application.Info.DirectoryPath & "\config.ini")
        Return TextoArmado.ToString
    End Function

    ''' <summary>
    ''' Looks the key up in the main form's 32-pixel image list, so it fails if MainForm has not
    ''' been assigned yet.
    ''' </summary>
    Public Function Img32(ByVal Key As String) As Image
        Return MainForm.imlIcon32.Images(Key)
    End Function

    Public Sub Info(ByVal Text As String)
        MessageBox.Show(Text, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        RestartNextCloseTimer()
    End Sub

    Public Sub Alert(ByVal Text As String)
        ' Unlike Info, it turns the literal two-character sequence backslash-n into a real line
        ' break, so callers can embed \n in the message text.
        MessageBox.Show(Text.Replace("\n", vbNewLine), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        RestartNextCloseTimer()
    End Sub

    Public Function YesNo(ByVal Text As String) As DialogResult
        Return YesNo(Text, False)
    End Function

    ''' <summary>
    ''' DefaultNo makes No the focused button, so pressing Enter declines; the one-argument overload
    ''' leaves Yes as the default.
    ''' </summary>
    Public Function YesNo(ByVal Text As String, ByVal DefaultNo As Boolean) As DialogResult
        Return MessageBox.Show(Text, My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, If(DefaultNo, MessageBoxDefaultButton.Button2, MessageBoxDefaultButton.Button1))
    End Function

    ''' <summary>
    ''' Turns the HTML named entities for Spanish accented vowels and ñ back into characters and
    ''' leaves any other entity unchanged; the replacements are case-sensitive, so &amp;Aacute; and
    ''' &amp;aacute; map to different letters.
    ''' </summary>
    Public Function UnescapeDiacritics(ByVal Text As String) As String
        Text = Text.Replace("&Aacute;", "Á")
        Text = Text.Replace("&Eacute;", "É")
        Text = Text.Replace("&Iacute;", "Í")
        Text = Text.Replace("&Oacute;", "Ó")
        Text = Text.Replace("&Uacute;", "Ú")
        Text = Text.Replace("&aacute;", "á")
        Text = Text.Replace("&eacute;", "é")
        Text = Text.Replace("&iacute;", "í")
        Text = Text.Replace("&oacute;", "ó")
        Text = Text.Replace("&uacute;", "ú")
        Text = Text.Replace("&uacute;", "ú")
        Text = Text.Replace("&uacute;", "ú")
        Text = Text.Replace("&ntilde;", "ñ")
        Text = Text.Replace("&Ntilde;", "Ñ")
        Return Text
    End Function

    ''' <summary>
    ''' True when no dialog has been shown yet, or when more than 1110 ms have passed since the last
    ''' one was dismissed; for example, a check made 500 ms after Alert returns yields False.
    ''' </summary>
    Public Function CanClose() As Boolean
        If NextCloseTimer IsNot Nothing Then
            Return NextCloseTimer.ElapsedMilliseconds > 1110
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Called after each message box returns, so the period in which CanClose is False starts when
    ''' the user dismisses the dialog, not when it opened.
    ''' </summary>
    Public Sub RestartNextCloseTimer()
        If NextCloseTimer Is Nothing Then
            NextCloseTimer = New Stopwatch
        End If
        NextCloseTimer.Reset()
        NextCloseTimer.Start()
    End Sub

    ''' <summary>
    ''' Reads arguments by fixed position: command, database, user, password, file. Command, user
    ''' and password are upper-cased, and the password placeholder ~~~~~~ maps to an empty string. A
    ''' missing position throws inside the Try and falls through to an empty string; for example,
    ''' with only two arguments, asking for User returns empty.
    ''' </summary>
    Public Function GetArgument(ByVal Argument As EArgument) As String
        Try
            If Argument = EArgument.Command Then Return My.Application.CommandLineArgs(EArgument.Command).ToUpper
            If Argument = EArgument.Database Then Return My.Application.CommandLineArgs(EArgument.Database)
            If Argument = EArgument.User Then Return My.Application.CommandLineArgs(EArgument.User).ToUpper
            If Argument = EArgument.Password Then Return If(My.Application.CommandLineArgs(EArgument.Password) <> "~~~~~~", My.Application.CommandLineArgs(EArgument.Password).ToUpper, String.Empty)
            If Argument = EArgument.File1 Then Return My.Application.CommandLineArgs(EArgument.File1)
        Catch ex As Exception
        End Try
        Return String.Empty
    End Function

    ''' <summary>
    ''' Locks or unlocks the main menus and each child form's right-hand toolbar in one pass.
    ''' Removing the ItemSelectionChanged handler while disabled stops left-menu selections from
    ''' reaching the main form. Calls should alternate False and True, because two True calls in a
    ''' row attach the handler twice. An exception on one form is swallowed so the loop still
    ''' reaches the remaining forms.
    ''' </summary>
    Public Sub EnableAll(ByVal Enable As Boolean)
        For Each Form As Form In Application.OpenForms
            Try
                If TypeOf Form Is frmMain Then
                    MainForm.mnuFile.Enabled = Enable
                    MainForm.mnuView.Enabled = Enable
                    MainForm.mnuTools.Enabled = Enable
                    MainForm.mnuTables.Enabled = Enable
                    MainForm.mnuHelp.Enabled = Enable
                    If Enable Then
                        AddHandler MainForm.lvwLeftMenu.ItemSelectionChanged, AddressOf MainForm.lvwLeftMenu_ItemSelectionChanged
                    Else
                        RemoveHandler MainForm.lvwLeftMenu.ItemSelectionChanged, AddressOf MainForm.lvwLeftMenu_ItemSelectionChanged
                    End If
                ElseIf TypeOf Form Is frmChild Then
                    DirectCast(Form, frmChild).tlsRightButtons.Enabled = Enable
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub
End Module


Public Class TimbrarCFDILauncher
    ''' <summary>
    ''' Starts TimbrarCFDI.exe from the CFDI\Timbrado folder one level above the data path, passing
    ''' the quoted XML path and then the masked signature argument; when no certificate data is
    ''' configured, the second argument is an empty string.
    ''' </summary>
    Public Shared Sub Launch(ByVal xmlsPath As String)
        Dim loteParam As String = GetSignatureArgument()
        Process.Start(ClsPath.Data & "\..\CFDI\Timbrado\TimbrarCFDI.exe", """" + xmlsPath + """" + " " + loteParam)
    End Sub

    ''' <summary>
    ''' Returns an empty string unless a connection exists and the active configuration row has a
    ''' non-blank certificate path, key path and password. Only the certificate's file name is kept,
    ''' while the key path is sent whole, joined as cer|key|password.
    ''' </summary>
    Public Shared Function GetSignatureArgument() As String
        Dim loteBase64 As String = ""
        If ClsDatabase.Connection IsNot Nothing Then
            Dim ArchivoCer As String = ClsDatabase.ExecuteScalar("SELECT certificado_ruta FROM twnom_configuracion WHERE activo;", String.Empty).ToString().Trim()
            Dim ArchivoKey As String = ClsDatabase.ExecuteScalar("SELECT key_ruta FROM twnom_configuracion WHERE activo;", String.Empty).ToString().Trim()
            Dim pass As String = ClsDatabase.ExecuteScalar("SELECT contrasena FROM twnom_configuracion WHERE activo;", String.Empty).ToString().Trim()
            If ArchivoCer <> String.Empty And ArchivoKey <> String.Empty And pass <> String.Empty Then
                ArchivoCer = IO.Path.GetFileName(ArchivoCer)
                Dim lote As String = ArchivoCer + "|" + ArchivoKey + "|" + pass
                ' -------------------------------------------------------------------------------------------------------------
                ' -  Se llena con espacios a la derecha para que tenga la misma logitud que el desencriptador desencriptador -
                ' -------------------------------------------------------------------------------------------------------------
                lote = lote.PadRight(200)
                ' After padding, the text is 200 characters long, but any non-ASCII character
                ' takes more than one UTF-8 byte, so the byte array can be longer than 200.
                Dim arrayByte As Byte() = System.Text.Encoding.UTF8.GetBytes(lote)
                ' Se ofusca cada byte con XOR contra su posición módulo (100 + día del mes).
                For i As Integer = 0 To arrayByte.Length - 1
                    ' Example: on the 3rd of the month the modulus is 103, so byte 5 is XORed with
                    ' 5 and byte 105 with 2. The day is read again on every iteration.
                    arrayByte(i) = arrayByte(i) Xor Integer.Parse((i Mod (100 + DateTime.Now.Day)).ToString())
                Next
                loteBase64 = System.Convert.ToBase64String(arrayByte)
            End If
        End If
        Return loteBase64
    End Function
End Class

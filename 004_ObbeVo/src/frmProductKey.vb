Imports System.Data.SQLite
Friend Class frmProductKey


#Region "Display form"
    ''' ----------------------------------------------------------------------------------
    ''' <summary>Muestra el formulario</summary>
    ''' ----------------------------------------------------------------------------------
    Friend Shared Sub ShowModal()
        Using frmPK As New frmProductKey()
            frmPK.ShowDialog()
        End Using
    End Sub
#End Region


#Region "Declarations"
#End Region

#Region "Validation"
    Public Shared Function IsThereValidDemoLicense() As Boolean
        Return False
    End Function

    '----------------------------------------------------------------------------------
    ' Activa o desactiva las opciones para dar una licencia nueva por primera vez
    '----------------------------------------------------------------------------------
    Private Sub EnableNewLicenseInput(ByVal Enable As Boolean)
        radInputByCD.Enabled = Enable
        radInputByHand.Enabled = Enable
        txtLicensePart3.Visible = Enable
        btnOK.Visible = Enable

        If Enable = False Then btnCancel.Text = "&Cerrar"
    End Sub

    '----------------------------------------------------------------------------------
    ' Cambia entre el ingreso de la licencia por CD o manualmente
    '----------------------------------------------------------------------------------
    Private Sub radInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radInputByHand.CheckedChanged, radInputByCD.CheckedChanged
        txtLicensePart1.Enabled = Not radInputByCD.Checked
        txtLicensePart2.Enabled = Not radInputByCD.Checked
        txtLicensePart3.Enabled = Not radInputByCD.Checked
        btnOK.Text = If(radInputByCD.Checked, "Aceptar", "Agregar")
        btnCancel.Text = If(radInputByCD.Checked, "Cancelar", "Cerrar")

        If radInputByCD.Enabled AndAlso radInputByCD.Checked Then
            btnOK.Enabled = True
        Else
            btnOK.Enabled = radInputByHand.Enabled AndAlso radInputByHand.Checked AndAlso ComposeManualLicense.Length = 15
        End If
    End Sub


    '----------------------------------------------------------------------------------
    ' Valida si se ha posteado una llave de licencia
    '----------------------------------------------------------------------------------
    Friend Shared Function IsThereValidLicenseInRegistry() As Boolean
        Return ClsDatabase.ActiveEmployees() <= GetAllowedEmployees()
    End Function

    '----------------------------------------------------------------------------------
    ' Obtiene la ID del cerebro de la PC
    '----------------------------------------------------------------------------------
    Private Shared Function GetProcessorID() As String
        Dim ProcessorId As String = String.Empty
        Dim mc As System.Management.ManagementObject

        Try
            With New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_Processor")
                For Each mc In .Get
                    ProcessorId += mc("ProcessorID").ToString()
                Next
                .Dispose()
            End With
        Catch ex As Exception
            'Nothing
        End Try
        If ProcessorId = String.Empty Then ProcessorId = "A chuchita la bolsearon."

        Return ProcessorId
    End Function

    '----------------------------------------------------------------------------------
    ' Guarda la licencia en el registro de Windows
    '----------------------------------------------------------------------------------
    Private Sub SaveLicenseInRegistry(ByVal License As String)
        Dim FirstPart As String
        Dim ByteLicense As Byte()
        Dim EncryptedLicense As Byte()
        Dim SerialKey As String
        Dim c As Integer = 0

        'Busca la primera línea disponible
        For c = 0 To 50
            If GetSetting("TWPayroll_1", "Default", "License" & c, "DEFAULT~") = "DEFAULT~" Then Exit For
        Next

        Try
            FirstPart = StringToHexString(GetProcessorID()) 'Se utiliza el ID del procesador para generar la clave de ciptado
            ByteLicense = StringToByteArray(License)
            EncryptedLicense = Encrypt(ByteLicense, FirstPart)
            SerialKey = ByteArrayToHexString(EncryptedLicense)

            SaveSetting("TWPayroll_1", "Default", "License" & c, FirstPart & "M" & SerialKey)
        Catch ex As Exception
            'Nothing
        End Try
    End Sub

    '----------------------------------------------------------------------------------
    ' Obtiene todas las licencias almacenadas en el registro de Windows
    '----------------------------------------------------------------------------------
    Friend Shared Function GetLicensesFromRegistry() As List(Of String)
        Dim r As New List(Of String)
        Dim s As String
        'Obtiene las licencias, verificando la clave sin índice y las subclaves de la 0 a la 50
        For c As Integer = -1 To 50
            s = GetLicenseFromRegistry(c)
            If s <> String.Empty Then r.Add(s)
        Next
        Return r
    End Function

    '----------------------------------------------------------------------------------
    ' Obtiene una licencia del registro del equipo
    '----------------------------------------------------------------------------------
    Friend Shared Function GetLicenseFromRegistry(ByVal Index As Integer) As String
        Dim strRegKey As String
        Dim FirstPart, SecondPart As String
        Dim ByteLicense As Byte()
        Dim EncryptedLicense As Byte()
        Dim r As String = String.Empty

        Try
            strRegKey = GetSetting("TWPayroll_1", "Default", "License" & If(Index < 0, String.Empty, Index.ToString), String.Empty)
            FirstPart = strRegKey.Split("M"c)(0)
            SecondPart = strRegKey.Split("M"c)(1)
            EncryptedLicense = HexStringToByteArray(SecondPart)

            ByteLicense = Decrypt(EncryptedLicense, FirstPart)
            ReDim Preserve ByteLicense(ByteLicense.Length - 2) 'La primera pasada del descifrado deja un caracter nulo al final del string, entonces se remueve el último valor del array
            r = ByteArrayToString(ByteLicense)
        Catch ex As Exception
            'Nothing
        End Try

        Return r
    End Function

    '----------------------------------------------------------------------------------
    ' Convierte un string "712AF67C" a una array de puro valores hex
    '----------------------------------------------------------------------------------
    Private Shared Function HexStringToByteArray(ByVal Str As String) As Byte()
        Dim ByteArray(Str.Length \ 2 - 1) As Byte

        For C As Integer = 0 To Str.Length - 2 Step 2
            ByteArray(C \ 2) = CByte(Val("&H" & Str.Substring(C, 2)))
        Next

        Return ByteArray
    End Function


    '----------------------------------------------------------------------------------
    ' Convierte un string "HOLA" a un array con los valores numéricos de cada caracter
    '----------------------------------------------------------------------------------
    Private Function StringToByteArray(ByVal Str As String) As Byte()
        Dim ByteArray(Str.Length) As Byte

        For C As Integer = 0 To Str.Length - 1
            ByteArray(C) = CByte(Asc(Str.Chars(C)))
        Next

        Return ByteArray
    End Function

    '----------------------------------------------------------------------------------
    ' Convierte un string "HOLA" a string "486F4C41"
    '----------------------------------------------------------------------------------
    Private Function StringToHexString(ByVal Str As String) As String
        Dim r As String = String.Empty

        For Each c As Char In Str.ToCharArray
            r += IIf(Asc(c) < 16, "0" & Hex(Asc(c)), Hex(Asc(c))).ToString
        Next

        Return r
    End Function

    '----------------------------------------------------------------------------------
    ' Convierte un vector con valores 72, 156, 63 a un string con esos valores en hex
    '----------------------------------------------------------------------------------
    Private Function ByteArrayToHexString(ByVal ByteArray As Byte()) As String
        Dim r As String = String.Empty

        For C As Integer = 0 To ByteArray.Length - 1
            r += If(ByteArray(C) < 16, "0" & Hex(ByteArray(C)), Hex(ByteArray(C)))
        Next

        Return r
    End Function

    '----------------------------------------------------------------------------------
    ' Convierte un vector con valores 72, 79, 76 a un string con los caracteres de esos valores
    '----------------------------------------------------------------------------------
    Private Shared Function ByteArrayToString(ByVal ByteArray As Byte()) As String
        Dim r As String = String.Empty

        For Each b As Byte In ByteArray
            r += Chr(b)
        Next

        Return r
    End Function

    '----------------------------------------------------------------------------------
    ' Obtiene la licencia que está en el CD de instalación
    '----------------------------------------------------------------------------------
    Private Function GetLicenseFromCD() As String
        Dim r As String = String.Empty
        Dim fname As String
        Dim fs As System.IO.FileStream
        Dim bb(0) As Byte

        'Busca el primer archivo posible en todas las claves de la A: a la Z: 
        For C As Integer = Asc("A") To Asc("Z")
            fname = Chr(C) & ":\TWData.bin"

            Try
                If My.Computer.FileSystem.FileExists(fname) Then
                    If My.Computer.FileSystem.GetFileInfo(fname).Length > 1024 * 1024 * 100 Then
                        'Encuentra el archivo de datos
                        fs = New System.IO.FileStream(fname, IO.FileMode.Open, IO.FileAccess.Read)

                        fs.Seek(104, IO.SeekOrigin.Begin)

                        'Para conseguir la llave de la licencia
                        For C1 As Integer = 0 To 14
                            r &= Chr(fs.ReadByte) 'Obtiene el byte
                            fs.Seek(4, IO.SeekOrigin.Current) 'Se mueve 4 bytes hacia adelante (se ignoran los bytes no usados)
                        Next

                        Exit For
                    End If
                End If
            Catch ex As Exception
                'Nothing
            End Try
        Next

        Return r
    End Function


    Private Function ComposeManualLicense() As String
        Return txtLicensePart1.Text & txtLicensePart2.Text & txtLicensePart3.Text
    End Function

    '----------------------------------------------------------------------------------
    ' El usuario presiona Aceptar y se debe validar que haya una licencia
    '----------------------------------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim LicenseECDFormat As String

        If radInputByHand.Checked Then LicenseECDFormat = ComposeManualLicense() Else LicenseECDFormat = GetLicenseFromCD()

        If ValidateLicense(LicenseECDFormat) = False Then
            If radInputByHand.Checked Then
                Alert("Licencia incorrecta.")
                txtLicensePart1.Focus()
            Else
                Alert("No se encontró una licencia válida en ninguna de las unidades de disco de este equipo.")
            End If
        Else
            SaveLicenseInRegistry(LicenseECDFormat)
            Info("Llave de licencia ingresada correctamente." & If(radInputByCD.Checked, ControlChars.NewLine & ControlChars.NewLine & "Por favor guarde el CD de instalación en un lugar seguro y no lo pierda. El CD de instalación es el único medio de asegurar la posesión legal de este software.", String.Empty))
            If radInputByCD.Checked Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                txtLicensePart1.Text = String.Empty
                txtLicensePart2.Text = String.Empty
                txtLicensePart3.Text = String.Empty

                FillLicencesList()
            End If
        End If
    End Sub

    '----------------------------------------------------------------------------------
    ' Valida la licencia ingresada en formato CD
    '----------------------------------------------------------------------------------
    Private Shared Function ValidateLicense(ByVal License As String, Optional ByVal invalidIfExist As Boolean = True) As Boolean
        Dim k As New List(Of String)

        If License.Length <> 15 Then Return False

        If License.Chars(1) <> "Q" AndAlso License.Chars(1) <> "L" Then Return False 'Las licencias deben ser del tipo "L" ó "Q"
        If Val(License.Chars(5)) = 0 Then Return False 'El elemento 5 debe ser un número

        If License.Chars(9) <> License.Chars(3) Then Return False 'Los caracteres 3 y 9 deben ser iguales

        'Verifica la llave de seguridad
        If License.Substring(10) <> GetSecondPart(License.Substring(0, 10)) Then Return False

        'Si se llega a este punto, la licencia es matemáticamente correcta
        'Ahora se verifica que no haya sido ingresada.

        If invalidIfExist Then Return Not (GetLicensesFromRegistry.Contains(License)) Else Return True
    End Function

    '----------------------------------------------------------------------------------
    ' Obtiene una segunda parte de una llave Manual, según la parte 1 (Proceso matemático)
    '----------------------------------------------------------------------------------
    Private Shared Function GetSecondPart(ByVal FirstPart As String) As String
        Dim r As String = String.Empty
        Dim d As Integer
        Dim s As String
        Const MOD_CONSTANT As Integer = 17 'Constante utilizada para encriptar la CP1 en CP2

        'Calcula la llave de validación de la licencia
        For c As Integer = 0 To 9
            d += Asc(FirstPart.Chars(c)) * (c + MOD_CONSTANT)
        Next

        'Deja d de 10 dígitos y toma los últimos 5
        For c As Integer = 0 To 4
            s = Format(d, New String("0"c, 10)).Substring(5).Chars(c) 'Toma los caracteres 5 a 9 de la llave de 10 caracteres

            If s = "0" Then
                Select Case c
                    Case 0 : r &= "D"
                    Case 1 : r &= "S"
                    Case 2 : r &= "D"
                    Case 3 : r &= "Y"
                    Case 4 : r &= "M"
                End Select
            Else
                r &= s
            End If
        Next

        Return r
    End Function
#End Region

#Region "Cypher"
    ' ----------------------------------------------------------------------------------
    ' Crea el Hash de una cadena por el método SHA-1 y toma una porción de él.
    ' ----------------------------------------------------------------------------------
    Private Shared Function TruncateHash(ByVal [Key] As String, ByVal Length As Integer) As Byte()
        Dim Sha1 As New System.Security.Cryptography.SHA1CryptoServiceProvider

        ' Hash the key.  
        Dim KeyBytes() As Byte = System.Text.Encoding.Unicode.GetBytes([Key])
        Dim HashedKey() As Byte = Sha1.ComputeHash(KeyBytes)

        '  Truncate or pad the hash.  
        ReDim Preserve HashedKey(Length - 1)
        Return HashedKey
    End Function

    ' ----------------------------------------------------------------------------------
    ' Cifra/codifica utilizando 3DES/Triple DES (Data Encryption Standard).
    ' ----------------------------------------------------------------------------------
    Private Function Encrypt(ByVal Data() As Byte, ByVal Password As String) As Byte()
        If Password Is Nothing Then Return Data

        Dim tdes As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        Dim encryptionStream As New System.IO.MemoryStream

        ' Convert the key.  
        tdes.Key = TruncateHash(Password, tdes.KeySize \ 8)

        ' Initialization vector.  
        tdes.IV = TruncateHash("", tdes.BlockSize \ 8)

        ' Create the streams.  
        Dim cryptStream As New System.Security.Cryptography.CryptoStream(encryptionStream, tdes.CreateEncryptor(), System.Security.Cryptography.CryptoStreamMode.Write)

        ' Encrypt.  
        cryptStream.Write(Data, 0, Data.Length)
        cryptStream.FlushFinalBlock()

        Return encryptionStream.ToArray
    End Function

    ' ----------------------------------------------------------------------------------
    ' Decifra/descodifica utilizando 3DES/Triple DES (Data Encryption Standard).
    ' ----------------------------------------------------------------------------------
    Private Shared Function Decrypt(ByVal Data() As Byte, ByVal Password As String) As Byte()
        Dim tdes As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        Dim encryptionStream As New System.IO.MemoryStream

        If Password Is Nothing Then Return Data

        tdes = New System.Security.Cryptography.TripleDESCryptoServiceProvider
        encryptionStream = New System.IO.MemoryStream

        ' Convert the key.  
        tdes.Key = TruncateHash(Password, tdes.KeySize \ 8)

        ' Initialization vector.  
        tdes.IV = TruncateHash("", tdes.BlockSize \ 8)

        ' Decrypt.
        Dim cryptStream As New System.Security.Cryptography.CryptoStream(encryptionStream, tdes.CreateDecryptor(), System.Security.Cryptography.CryptoStreamMode.Write)
        cryptStream.Write(Data, 0, Data.Length)
        cryptStream.FlushFinalBlock()

        ' Create the byte array to hold the plaintext. 
        Return encryptionStream.ToArray
    End Function
#End Region

    '################## FUNCIONES PUBLICAS ##################
    '----------------------------------------------------------------------------------
    ' Obtiene el número de empleados permitidos para trabajar en el sistema
    '----------------------------------------------------------------------------------
    Public Shared Function GetAllowedEmployees() As Integer
        Dim licenses As New List(Of String)
        Dim validLinceses As Boolean
        Dim cursor As Integer

        licenses = GetLicensesFromRegistry()

        'Se purgan todas las licencias inválidas
        Do
            validLinceses = True
            For C As Integer = 0 To licenses.Count - 1
                If ValidateLicense(licenses.Item(C), False) = False Then
                    licenses.RemoveAt(C)
                    validLinceses = False
                    Exit For
                End If
            Next
        Loop Until validLinceses

        If licenses.Count = 0 Then Return 0

        For Each license As String In licenses
            If license.Substring(1, 1) = "L" Then
                cursor += 1
            ElseIf license.Substring(1, 1) = "Q" Then
                Return Integer.MaxValue
            End If
        Next

        Return cursor
    End Function

    '################## FUNCIONES PRIVADAS ##################
    Private Sub FillLicencesList()
        Dim licenses As New List(Of String)
        Dim s As String

        lstLicenses.Items.Clear()

        licenses = GetLicensesFromRegistry()

        If licenses.Count = 0 Then Exit Sub

        For Each s In licenses
            lstLicenses.Items.Add(s.Substring(0, 5) & " " & s.Substring(5, 5) & " " & "*****")
        Next
    End Sub

    Private Sub frmProductKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        radInputByCD.Text = "Ingresar llave de licencia mediante CD (el CD de instación de " & My.Application.Info.ProductName & " debe estar dentro de la unidad de CD-ROM)."
        FillLicencesList()
    End Sub

    '----------------------------------------------------------------------------------
    ' Si se presiona una tecla en los textbox de licencia
    '----------------------------------------------------------------------------------
    Private Sub txtLicense_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLicensePart1.KeyPress, txtLicensePart2.KeyPress, txtLicensePart3.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtLicensePart1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLicensePart1.KeyUp, txtLicensePart2.KeyUp
        If sender.Equals(txtLicensePart1) AndAlso txtLicensePart1.Text.Length = 5 Then txtLicensePart2.Focus() _
        Else If sender.Equals(txtLicensePart2) AndAlso txtLicensePart2.Text.Length = 5 Then txtLicensePart3.Focus()
    End Sub


    Private Sub txtLicense_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLicensePart1.TextChanged, txtLicensePart2.TextChanged, txtLicensePart3.TextChanged
        btnOK.Enabled = ComposeManualLicense.Length = 15
    End Sub
End Class

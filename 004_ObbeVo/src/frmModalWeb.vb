' Hosts a web page in a modal form and turns navigations to special URLs into desktop actions:
' closing or cancelling the dialog, picking files and writing import templates. Once
' AttachWebBrowser has hooked the browser's ActiveX instance, any navigation whose post data lacks
' the EMKTTHL marker is cancelled and re-sent as a form post carrying the database path. A picked
' file is handled one timer tick later. That tick copies it, or a rebuilt period-movement file,
' into ClsPath.Temp and writes its names into the page's inputs. DocumentCompleted reads page
' markers to choose toolbar buttons or close the dialog. A message filter, installed in Load and
' removed in FormClosing, blocks browser keys.
#Region " Imports "
Imports SHDocVw
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Text
#End Region

Public Class frmModalWeb : Implements IMessageFilter

#Region " Variables "
    ''' <summary>
    ''' Number of GoBack calls made after a page reports [ERROR]; set only by the five-argument
    ''' ShowDialog, so the plain overload leaves it at 0 and stays on the error page.
    ''' </summary>
    Private BackCountsIfError As Integer
    ''' <summary>
    ''' Text of the last [ERROR] page with the marker removed; shown later by tmrShowError_Tick.
    ''' </summary>
    Private LastError As String
    ''' <summary>
    ''' Backing fields for SelectedFile and SelectedFile2; Navigating fills them and
    ''' tmrSelectedFileChange_Tick reads them.
    ''' </summary>
    Private _SelectedFile As String
    Private _SelectedFile2 As String
    ''' <summary>
    ''' ActiveX browser object whose BeforeNavigate2 rewrites post data; stays Nothing when the
    ''' engine gives no ActiveX instance.
    ''' </summary>
    Private IE As InternetExplorer

    ''' <summary>
    ''' Nombre del input file donde se debe guardar el archivo seleccionado
    ''' </summary>
    ''' <remarks>Si el archivo seleccionado se guarda en más de un input file, 
    ''' se debe repetir esta misma asignación en las instancias siguientes</remarks>
    Public SelectedFileElementID As String

    ''' <summary>
    ''' Nombre del input text donde se debe guardar la ruta del archivo
    ''' seleccionado, copiado a una carpeta temporal
    ''' </summary>
    ''' <remarks>Si la ruta del archivo se guarda en más de un input text, 
    ''' se debe repetir esta misma asignación en las instancias siguientes</remarks>
    Public SelectedFileInTempElementID As String


    ''' <summary>
    ''' Nombre del input file donde se debe guardar el archivo seleccionado
    ''' </summary>
    ''' <remarks>Si el archivo seleccionado se guarda en más de un input file, 
    ''' se debe repetir esta misma asignación en las instancias siguientes</remarks>
    Public SelectedFileElementID2 As String

    ''' <summary>
    ''' Nombre del input text donde se debe guardar la ruta del archivo
    ''' seleccionado, copiado a una carpeta temporal
    ''' </summary>
    ''' <remarks>Si la ruta del archivo se guarda en más de un input text, 
    ''' se debe repetir esta misma asignación en las instancias siguientes</remarks>
    Public SelectedFileInTempElementID2 As String

    ''' <summary>
    ''' True only between a Backspace key-down and the next Backspace message of another kind; while
    ''' True, Navigating cancels every navigation.
    ''' </summary>
    Private BackCancel As Boolean

    ''' <summary>
    ''' Mode flags for tmrSelectedFileChange_Tick. IsPeriodMovementsImport is tested first, so it
    ''' wins if both are set; with neither, the files are copied unchanged.
    ''' </summary>
    Public IsPeriodMovementsImport As Boolean
    Public IsEmployeeImport As Boolean

    ''' <summary>
    ''' A value type: each row assignment copies it, so reusing PeriodMovement and reading StoredMovement
    ''' out of the dictionary never alters stored entries.
    ''' </summary>
    Private Structure SPeriodMovement
        ''' <summary>
        ''' Employeenumber is trimmed when read, PerceptionDeductionID is not; together they form
        ''' the duplicate key.
        ''' </summary>
        Public Employeenumber As String
        Public PerceptionDeductionID As String
        Public Value As Double
        Public Piecework As String
    End Structure
#End Region

    ''' <summary>
    ''' Runs for every navigation of the hooked browser. A missing PostData becomes a one-byte zero
    ''' array, so plain link navigations are also reposted.
    ''' </summary>
    Private Sub IE_BeforeNavigate2(ByVal pDisp As Object, ByRef URL As Object, ByRef Flags As Object, ByRef TargetFrameName As Object, ByRef PostData As Object, ByRef Headers As Object, ByRef Cancel As Boolean)

        If PostData Is Nothing Then
            PostData = New Byte(0) {}
        End If

        Dim strPostData As String = Encoding.ASCII.GetString(PostData)
        ' Percent-encoded apostrophes, double quotes and tildes become question marks. This only
        ' matters when the request is reissued below; a request that already carries the marker
        ' goes through unchanged.
        strPostData = strPostData.Replace("%27", "?")
        strPostData = strPostData.Replace("%22", "?")
        strPostData = strPostData.Replace("%7E", "?")

        ' The marker prevents a loop: the Navigate2 call below raises this event again, and that
        ' second pass finds EMKTTHL and lets the request through.
        If Not strPostData.Contains("EMKTTHL") Then
            ' Backslashes in the database path become forward slashes and the path is URL-encoded,
            ' e.g. C:\Datos\n.mdb is sent as path=C%3A%2FDatos%2Fn.mdb.
            strPostData = "EMKTTHL=11010010&path=" & Uri.EscapeDataString(ClsDatabase.FileName.Replace("\", "/")) & "&" & strPostData
            ' Drops the last character of the post data and appends a dummy field and a closing
            ' null. For empty post data (a single zero byte) the result ends in
            ' "&path=C%3A%2FDatos%2Fn.mdb&&foo=nothing" followed by Chr(0).
            strPostData = strPostData.Substring(0, strPostData.Length - 1) & "&foo=nothing" & Chr(0)
            Dim bytPostData() As Byte = System.Text.Encoding.ASCII.GetBytes(strPostData)

            ' The original navigation is cancelled and replaced by the same URL and flags with the
            ' rewritten body and a form-urlencoded content type.
            Cancel = True

            IE.Navigate2(URL.ToString, Flags, _
                         System.Reflection.Missing.Value, bytPostData, "Content-Type: application/x-www-form-urlencoded" & vbCrLf)

        End If
    End Sub

    ''' <summary>
    ''' Liga la instancia de Internet Explorer del navegador a IE_BeforeNavigate2. Si el motor no da
    ''' instancia ActiveX (Mono lanza NotSupportedException), IE queda en Nothing.
    ''' </summary>
    Public Sub AttachWebBrowser(ByVal Browser As WebBrowser)
        Try
            IE = CType(Browser.ActiveXInstance, InternetExplorer)
            AddHandler IE.BeforeNavigate2, AddressOf IE_BeforeNavigate2
        Catch ex As NotSupportedException
            IE = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Shows the form without attaching the browser hook, setting a title or size, or loading a
    ''' URL; BackCountsIfError keeps its current value.
    ''' </summary>
    Public Overloads Function ShowDialog() As DialogResult
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' The hook is attached before Navigate so the first request is also rewritten.
    ''' BackCountsIfError is stored for DocumentCompleted to use when a page reports an error.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal Title As String, ByVal URL As String, ByVal BackCountsIfError As Integer, ByVal Width As Integer, ByVal Height As Integer) As DialogResult
        AttachWebBrowser(webMain)
        My.Application.DoEvents()
        Me.Text = Title
        If URL <> String.Empty Then
            webMain.Navigate(URL)
        End If

        Me.Size = New Size(Width, Height)
        Me.BackCountsIfError = BackCountsIfError
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Pads each channel to two hex digits and ignores alpha, e.g. R=240, G=10, B=0 gives "#F00A00"
    ''' via "F0", "0A" and "00".
    ''' </summary>
    Private Function GetHTMLColor(ByVal Clr As Color) As String
        Dim r, g, b As String
        r = If(Clr.R > 15, String.Empty, "0") & Hex(Clr.R)
        g = If(Clr.G > 15, String.Empty, "0") & Hex(Clr.G)
        b = If(Clr.B > 15, String.Empty, "0") & Hex(Clr.B)
        Return "#" & r & g & b
    End Function

    ''' <summary>
    ''' Runs after each load. It styles the page, shows or hides toolbar buttons from markers in the
    ''' page, closes or rolls back on result markers, and rehooks selection blocking.
    ''' </summary>
    Private Sub webMain_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webMain.DocumentCompleted
        Me.Cursor = Cursors.Arrow

        'Cambiar el color de fondo del navegador dependiendo si se está mostrando o no barra de herramientas
        webMain.Document.BackColor = If(Me.TopToolbar, Color.White, Control.DefaultBackColor)

        'Obtener el tipo de archivo
        tsbExportHSBC.Visible = webMain.Document.GetElementById("PayrollExportData") IsNot Nothing

        'Obtener si el ambiente es CFDI
        If ReadPrivateProfileString("EnableCFDI") = "1" Then
            If webMain.Document.GetElementById("EnableCFDI") IsNot Nothing Then
                tsbCFDI.Visible = True
                tsbSave.Visible = False
                tsbPreview.Visible = False
                tsbPageSetup.Visible = False
                tsbPrint.Visible = False
            End If
        Else
            If webMain.Document.GetElementById("EnableCFDI") IsNot Nothing Then
                tsbCFDI.Visible = False
                tsbSave.Visible = False
                tsbPreview.Visible = False
                tsbPageSetup.Visible = False
                tsbPrint.Visible = False
            End If
        End If

        'Si se está seleccionando algún archivo, modificar el fondo del input file asignado
        If SelectedFileElementID IsNot Nothing AndAlso SelectedFileElementID <> String.Empty Then
            If webMain.Document.GetElementById(SelectedFileElementID) IsNot Nothing Then
                webMain.Document.GetElementById(SelectedFileElementID).Style = "background-color:" & GetHTMLColor(Control.DefaultBackColor) & ";"
            End If
        End If

        ' [NO_ERROR] is checked first, so a page with both markers counts as success. Setting
        ' DialogResult on the modal form closes it with OK.
        If webMain.DocumentText.Contains("[NO_ERROR]") Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        ElseIf webMain.DocumentText.Contains("[ERROR]") Then
            ' LastError holds the whole document text, not just the message after the marker.
            LastError = webMain.DocumentText.Replace("[ERROR]", String.Empty)

            For i As Integer = 1 To Me.BackCountsIfError
                webMain.GoBack()
            Next
            ' The alert is shown from tmrShowError_Tick, outside this handler, after the GoBack
            ' calls are issued.
            tmrShowError.Enabled = True
        End If

        ' Attached again on every load, because each new document has a new body element.
        webMain.Document.Body.AttachEventHandler("onselectstart", AddressOf onselectstart)


    End Sub

    ''' <summary>
    ''' Uses late binding on the IE DOM event: setting returnValue False cancels the selection, so
    ''' text can be selected only when it starts inside an INPUT element.
    ''' </summary>
    Public Sub onselectstart(ByVal sender As Object, ByVal e As EventArgs)
        Dim evt As Object
        evt = webMain.Document.Window.DomWindow.event
        evt.returnValue = evt.srcElement.tagName = "INPUT"
    End Sub

    Private Sub tmrShowError_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrShowError.Tick
        ' The timer is disabled before the alert, so each error is reported once.
        tmrShowError.Enabled = False
        Alert(UnescapeDiacritics(LastError))
    End Sub

    Private Sub frmModalWeb_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Undoes the AddMessageFilter call in Load; the filter is application-wide and would
        ' otherwise keep filtering keys after this form has closed.
        Application.RemoveMessageFilter(Me)
        Detachonselectstart()

        MainForm.CtrSelectedPeriod.UpdateData()

    End Sub

    ''' <summary>
    ''' Setting DialogResult on a modal form closes it.
    ''' </summary>
    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Toolbar and scrollbars are switched together; DocumentCompleted also reads this value to
    ''' pick the page background.
    ''' </summary>
    Public Property TopToolbar() As Boolean
        Get
            Return tlsTopToolbar.Visible
        End Get
        Set(ByVal Value As Boolean)
            tlsTopToolbar.Visible = Value
            webMain.ScrollBarsEnabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Both file getters return String.Empty instead of Nothing, so callers need no null check.
    ''' </summary>
    Public Property SelectedFile2() As String
        Get
            If _SelectedFile2 IsNot Nothing Then
                Return _SelectedFile2
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal Value As String)
            _SelectedFile2 = Value
        End Set
    End Property

    Public Property SelectedFile() As String
        Get
            If _SelectedFile IsNot Nothing Then
                Return _SelectedFile
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal Value As String)
            _SelectedFile = Value
        End Set
    End Property

    ''' <summary>
    ''' Handles the URL command protocol. Branch order matters: [CLOSE] (matched case-insensitively
    ''' through ToUpper), then the Backspace block, file picking, [cancel], blank.html and [import.
    ''' Other URLs navigate normally.
    ''' </summary>
    Private Sub webMain_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles webMain.Navigating
        Dim FileType As String

        Dim URL As String = e.Url.ToString
        Me.Cursor = Cursors.WaitCursor

        If e.Url.ToString.ToUpper.Contains("[CLOSE]") Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Detachonselectstart()
        ElseIf BackCancel Then 'Backspace
            e.Cancel = True
        ElseIf URL.ToLower.EndsWith("selectfile") Or URL.ToLower.EndsWith("selectfile2") Then
            e.Cancel = True

            ' The filter is the part of the last path segment before "selectfile". For a segment
            ' "TXT|*.txtselectfile2", FileDlgType is "selectfile2" and the filter is "TXT|*.txt";
            ' a trailing "2" routes the choice to the second file.
            Dim FileDlgType As String = URL.ToLower.Substring(URL.ToLower.IndexOf("selectfile"))
            FileType = URL.Split("/")(URL.Split("/").Length - 1)
            FileType = FileType.Substring(0, FileType.Length - FileDlgType.Length)

            ofdOpen.Filter = FileType
            ofdOpen.CheckFileExists = True
            ofdOpen.Multiselect = False
            ofdOpen.ShowReadOnly = False
            ofdOpen.FileName = ""
            ' Each pick starts in the user's Documents folder with no preselected name.
            ofdOpen.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

            ' Cancelling the dialog clears the file it was opened for.
            If ofdOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If FileDlgType.EndsWith("2") Then
                    _SelectedFile2 = ofdOpen.FileName
                Else
                    _SelectedFile = ofdOpen.FileName
                End If
                ' Copying and filling the page are left to the next tmrSelectedFileChange tick,
                ' after this navigation handler has returned.
                tmrSelectedFileChange.Enabled = True
            ElseIf FileDlgType.EndsWith("2") Then
                _SelectedFile2 = String.Empty
            Else
                _SelectedFile = String.Empty
            End If
            RestartNextCloseTimer()
        ElseIf URL.ToLower.Contains("[cancel]") Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Detachonselectstart()
        ElseIf URL.ToLower.Contains("blank.html") Then
            ' blank.html and [import URLs are always cancelled, so the current page stays loaded.
            e.Cancel = True
        ElseIf URL.ToLower.Contains("[import") Then
            CreateAndOpenImportFile(URL)
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Writes a tab-separated file with only the header row of the template named in the URL, then
    ''' tries to open it in Excel. If no known marker matches, the file holds just a line break.
    ''' </summary>
    Private Sub CreateAndOpenImportFile(ByVal URL As String)
        Dim FileContent As String = String.Empty

        ' Reset clears settings left on the shared dialog by earlier uses before this dialog's
        ' settings are applied.
        sfdSave.Reset()
        sfdSave.OverwritePrompt = True
        sfdSave.Filter = "Archivo de texto separado por tabulaciones|*.txt|Todos los archivos|*.*"
        sfdSave.DefaultExt = "txt"
        sfdSave.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        sfdSave.AddExtension = True

        If sfdSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If URL.ToLower.Contains("[ImportEmployees]".ToLower) Then
                FileContent = "Número" & vbTab & "Nombre" & vbTab & "RFC" & vbTab & "IMSS" & vbTab & "Tipo de pago" & vbTab & "Días a pagar" & vbTab & "Sueldo por periodo" & vbTab & "Fecha de ingreso" & vbTab & "Zona geográfica" & vbTab & "SDI" & vbTab & "Tabla de vacaciones" & vbTab & "CURP" & vbTab & "Puesto"
            ElseIf URL.ToLower.Contains("[ImportPerceptionsDeductions]".ToLower) Then
                FileContent = "Clave P/D" & vbTab & "Concepto" & vbTab & "Monto" & vbTab & "P/D" & vbTab & "Gravable (Si/No)"
            ElseIf URL.ToLower.Contains("[ImportPeriodMovements]".ToLower) Then
                FileContent = "Número empleado" & vbTab & "Clave P/D" & vbTab & "Monto" & vbTab & "Destajo (Si/No)"
            End If

            ' Written with the system default ANSI encoding, replacing any existing file.
            My.Computer.FileSystem.WriteAllText(sfdSave.FileName, FileContent & vbNewLine, False, System.Text.Encoding.Default)

            Try
                ' The path is quoted so names with spaces reach Excel as one argument. If Excel
                ' cannot start, the error is ignored and the template stays saved.
                Process.Start("excel", """" & sfdSave.FileName & """")
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Called both on close or cancel URLs and in FormClosing; if there is no document or body by
    ''' then, the exception is swallowed.
    ''' </summary>
    Private Sub Detachonselectstart()
        Try
            webMain.Document.Body.DetachEventHandler("onselectstart", AddressOf onselectstart)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One-shot worker started by Navigating after a pick. It copies or rebuilds the chosen file
    ''' under ClsPath.Temp with a random numeric prefix, then writes the original path and the temp
    ''' name into the page inputs named by the public element IDs.
    ''' </summary>
    Public Sub tmrSelectedFileChange_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSelectedFileChange.Tick
        Dim rnd As New Random
        Dim SelectedFileName As String = Nothing
        Dim SelectedFile2Name As String = Nothing
        Dim Key As String
        Dim Lines() As String
        Dim Line As String
        Dim strBFile As New StringBuilder
        Dim dicPeriodMovements As New Dictionary(Of String, SPeriodMovement)
        Dim PeriodMovement, StoredMovement As SPeriodMovement

        ' Disabled first so each pick is processed only once.
        tmrSelectedFileChange.Enabled = False

        If Not String.IsNullOrEmpty(_SelectedFile) Then
            ' Only the prefixed file name is kept, not the full temp path. Prefixing with
            ' Random.Next makes clashes in the temp folder unlikely when the same file is picked
            ' again.
            SelectedFileName = rnd.Next().ToString() & Path.GetFileName(_SelectedFile)
        End If

        If Not String.IsNullOrEmpty(_SelectedFile2) Then
            SelectedFile2Name = rnd.Next().ToString() & Path.GetFileName(_SelectedFile2)
        End If


        Try
            If IsPeriodMovementsImport Then
                ' Splitting on LF alone leaves any CR at each line's end, and the first line is
                ' copied through as the header. Split never returns Nothing; a file with no LF
                ' yields one element and is rejected.
                Lines = My.Computer.FileSystem.ReadAllText(_SelectedFile).Split(vbLf)
                If Lines Is Nothing OrElse Lines.Length < 2 Then
                    Alert("Número de líneas incorrecto.")
                    Exit Sub
                End If

                strBFile.AppendLine(Lines(0))
                For i As Integer = 1 To Lines.Length - 1
                    Line = Lines(i)
                    ' Blank lines are skipped. Any row with fewer than three tab fields, or an
                    ' amount that fails to parse, aborts the whole import before the temp file or
                    ' any page field is written.
                    If Line.Trim <> String.Empty Then

                        If Line.Split(vbTab).Length < 3 Then
                            Alert("Número de campos incorrecto.")
                            Exit Sub
                        Else
                            PeriodMovement.Employeenumber = Line.Split(vbTab)(0).Trim
                            PeriodMovement.PerceptionDeductionID = Line.Split(vbTab)(1)

                            Try
                                If Line.Split(vbTab)(2).Trim = String.Empty Then
                                    ' An empty amount counts as 0. Parsing uses the current
                                    ' culture, so the decimal separator follows the machine
                                    ' settings.
                                    PeriodMovement.Value = 0
                                Else
                                    PeriodMovement.Value = Double.Parse(Line.Split(vbTab)(2))
                                End If
                            Catch ex As Exception
                                Alert("Formato incorrecto en la columna de monto.")
                                Exit Sub
                            End Try

                            PeriodMovement.Piecework = String.Empty
                            Try
                                ' The fourth column is optional; when it is missing, the index
                                ' error is swallowed and Piecework stays empty.
                                PeriodMovement.Piecework = Line.Split(vbTab)(3)
                            Catch ex As Exception

                            End Try

                            Key = PeriodMovement.Employeenumber & " " & PeriodMovement.PerceptionDeductionID

                            ' Amounts for the same employee and concept accumulate, and each row
                            ' is still written with the running total. Rows "7 P01 100" and "7 P01
                            ' 50" are written as 100 and then 150.
                            If dicPeriodMovements.ContainsKey(Key) Then
                                StoredMovement = dicPeriodMovements(Key)
                                PeriodMovement.Value += StoredMovement.Value
                                dicPeriodMovements.Remove(Key)
                                dicPeriodMovements.Add(Key, PeriodMovement)
                            Else
                                dicPeriodMovements.Add(Key, PeriodMovement)
                            End If

                            strBFile.AppendLine(PeriodMovement.Employeenumber & vbTab & PeriodMovement.PerceptionDeductionID & vbTab & PeriodMovement.Value & vbTab & PeriodMovement.Piecework)
                        End If
                    End If
                Next
                ' With no first file selected, ReadAllText fails earlier and the outer Catch shows
                ' the generic alert.
                My.Computer.FileSystem.WriteAllText(ClsPath.Temp & "\" & SelectedFileName, strBFile.ToString, False)
            ElseIf IsEmployeeImport Then
                ' For employee imports, the file is copied only if
                ' ClsImportEmployees.EnoughLicensesToDoImport returns True; otherwise nothing is
                ' copied and the page is not updated.
                If ClsImportEmployees.EnoughLicensesToDoImport(_SelectedFile) Then
                    My.Computer.FileSystem.CopyFile(_SelectedFile, ClsPath.Temp & "\" & SelectedFileName)
                Else
                    Alert("No hay licencias suficientes para importar a los empleados solicitados.")
                    Exit Sub
                End If
            Else
                ' In plain mode, each file is copied independently when its path is set; import
                ' modes process only the first file.
                If Not String.IsNullOrEmpty(_SelectedFile) Then
                    My.Computer.FileSystem.CopyFile(_SelectedFile, ClsPath.Temp & "\" & SelectedFileName)
                End If

                If Not String.IsNullOrEmpty(_SelectedFile2) Then
                    My.Computer.FileSystem.CopyFile(_SelectedFile2, ClsPath.Temp & "\" & SelectedFile2Name)
                End If
            End If

            'Asignar la ruta en donde se seleccionó el archivo
            If Not String.IsNullOrEmpty(SelectedFileElementID) AndAlso Not String.IsNullOrEmpty(_SelectedFile) Then
                webMain.Document.GetElementById(SelectedFileElementID).SetAttribute("value", _SelectedFile)
            End If

            'Asignar la ruta en donde se copió el archivo
            If Not String.IsNullOrEmpty(SelectedFileInTempElementID) AndAlso Not String.IsNullOrEmpty(SelectedFileName) Then
                webMain.Document.GetElementById(SelectedFileInTempElementID).SetAttribute("value", SelectedFileName)
            End If

            'Asignar la ruta en donde se seleccionó el archivo
            If Not String.IsNullOrEmpty(SelectedFileElementID2) AndAlso Not String.IsNullOrEmpty(_SelectedFile2) Then
                webMain.Document.GetElementById(SelectedFileElementID2).SetAttribute("value", _SelectedFile2)
            End If

            'Asignar la ruta en donde se copió el archivo
            If Not String.IsNullOrEmpty(SelectedFileInTempElementID2) AndAlso Not String.IsNullOrEmpty(SelectedFile2Name) Then
                webMain.Document.GetElementById(SelectedFileInTempElementID2).SetAttribute("value", SelectedFile2Name)
            End If

        Catch ex As Exception
            ' Any read, copy or DOM failure in the steps above ends here with one message naming
            ' the temp folder's parent directory.
            Alert("Error al seleccionar el archivo. Verifique que el archivo seleccionado sea válido y que tenga permisos de lectura y escritura sobre la carpeta '" & IO.Path.GetDirectoryName(ClsPath.Temp) & "'.")
        End Try

    End Sub

    Private Sub frmModalWeb_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

    End Sub

    Private Sub frmModalWeb_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The filter added here is removed in FormClosing and lifted briefly by IEButtonClick.
        MainForm.CtrSelectedPeriod.UpdateData()
        Application.AddMessageFilter(Me)
    End Sub

    ''' <summary>
    ''' DebuggerHidden keeps the debugger from stepping into this method, which runs for every
    ''' message in the application.
    ''' </summary>
    <System.Diagnostics.DebuggerHidden()> _
        Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage
        ' Modifier bits are masked off WParam, which holds the virtual key code for keyboard
        ' messages; returning True swallows the message before any window sees it.
        Dim Key As Keys = CType(m.WParam.ToInt64 And Not Keys.Modifiers, Keys)

        Select Case Key
            Case Keys.Back
                ' 256 is the key-down message. Backspace is never swallowed, so it still edits
                ' text, but navigations are cancelled while it is held down.
                BackCancel = (m.Msg = 256)
            Case Keys.F5
                ' Swallowing the F5 key-down keeps the page from refreshing.
                If m.Msg = 256 Then
                    Return True
                End If
            Case Keys.BrowserFavorites, Keys.BrowserBack, Keys.BrowserForward, Keys.BrowserHome, Keys.BrowserRefresh, Keys.BrowserSearch, Keys.BrowserStop
                ' Only key-down and key-up (257); a typed character with the same code goes through.
                If m.Msg = 256 OrElse m.Msg = 257 Then Return True
            Case Keys.Escape
                ' When CanClose allows it, Escape cancels the dialog. This is tested for every
                ' message carrying the Escape key code, not only key-down.
                If CanClose() Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    RestartNextCloseTimer()
                End If
            Case Else
                ' Any other Ctrl shortcut on key-down is swallowed, except Ctrl+C, Ctrl+V and
                ' Ctrl+X, so copy, cut and paste still work.
                If (m.Msg = 256) AndAlso My.Computer.Keyboard.CtrlKeyDown AndAlso (Key <> Keys.C) AndAlso (Key <> Keys.V) AndAlso (Key <> Keys.X) Then
                    Return True
                End If
        End Select

        Return False

    End Function

    ''' <summary>
    ''' The buttons are told apart by Name. The key filter is lifted while the browser's print,
    ''' preview, page-setup or save dialog runs and is restored after a one-second pause and a
    ''' message pump.
    ''' </summary>
    Private Sub IEButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPageSetup.Click, tsbPreview.Click, tsbSave.Click, tsbPrint.Click
        Application.RemoveMessageFilter(Me)

        My.Application.DoEvents()
        If CType(sender, ToolStripButton).Name = tsbPreview.Name Then
            webMain.ShowPrintPreviewDialog()
        ElseIf CType(sender, ToolStripButton).Name = tsbPageSetup.Name Then
            webMain.ShowPageSetupDialog()
        ElseIf CType(sender, ToolStripButton).Name = tsbSave.Name Then
            ' A "1" setting saves through SaveAsHTML, which copies images and stylesheets next to
            ' the saved page; otherwise the browser's own Save As dialog is used.
            If ReadPrivateProfileString("CustomSaving").Trim = "1" Then
                Me.SaveAsHTML()
            Else
                webMain.ShowSaveAsDialog()
            End If
        ElseIf CType(sender, ToolStripButton).Name = tsbPrint.Name Then
            webMain.ShowPrintDialog()
        End If

        System.Threading.Thread.Sleep(1000)
        My.Application.DoEvents()
        Application.AddMessageFilter(Me)
    End Sub

    ''' <summary>
    ''' Parses the hidden PayrollExportData value and builds a SYLK sheet of account numbers and net
    ''' pay. Records are separated by "~" and fields by "|" in the order employee number, account,
    ''' net pay.
    ''' </summary>
    Private Sub tsbExportHSBC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbExportHSBC.Click
        Dim Data As String
        Dim EmployeeNumberString As String
        Dim AccountNumberString As String
        Dim NetToPayString As String
        Dim j As Integer
        Dim sylkStr As New Text.StringBuilder
        Dim WithoutAccountStr As New System.Text.StringBuilder
        Dim dlgSave As New SaveFileDialog
        Dim AEx As Exception

        Try
            Data = webMain.Document.GetElementById("PayrollExportData").GetAttribute("value").ToString
        Catch AEx
            Alert(AEx.Message)
            Exit Sub
        End Try

        ' "ID;P" opens the SYLK file and "E" closes it; each exported employee adds a cell record
        ' in column 1 of row j and one in column 2 of the same row.
        sylkStr.AppendLine("ID;P")

        For Each Line As String In Data.Split("~")
            If Line <> String.Empty Then
                EmployeeNumberString = Line.Split("|")(0)
                AccountNumberString = Line.Split("|")(1)
                NetToPayString = Line.Split("|")(2)

                If AccountNumberString <> String.Empty Then
                    j = j + 1
                    ' Net pay is rounded to two decimals. Record "15|012345|1234.567" as the first
                    ' exported row gives "C;Y1;X1;K012345" and then "C;X2;K1234.57".
                    sylkStr.AppendLine(String.Format("C;Y{0};X1;K{1}{2}C;X2;K{3}", j, AccountNumberString, vbNewLine, Math.Round(Double.Parse(NetToPayString), 2)))
                Else
                    WithoutAccountStr.Append(EmployeeNumberString & ", ")
                End If
            End If
        Next

        sylkStr.AppendLine("E")

        ' Nothing compared with an Integer is 0, so this runs when any employee lacks an account.
        If WithoutAccountStr.Length <> Nothing Then
            ' The receiver is evaluated before the argument, so Length already includes the added
            ' line break. Subtracting 4 drops it together with the trailing ", ": "12, 15, "
            ' becomes "12, 15".
            Alert("La siguiente lista de números de empleados no cuentan con número de cuenta asignado: " & WithoutAccountStr.AppendLine.ToString.Substring(0, WithoutAccountStr.Length - 4))
        End If

        ' The save dialog is offered only if at least one row was exported. ASCII encoding turns
        ' any non-ASCII character into a question mark.
        If j <> 0 Then
            dlgSave.Filter = "SYLK (vínculo simbólico) (*.slk)|*.slk|Todos los archivos (*.*)|*.*"
            dlgSave.FilterIndex = 1
            dlgSave.RestoreDirectory = True
            If dlgSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
                My.Computer.FileSystem.WriteAllText(dlgSave.FileName, sylkStr.ToString, False, System.Text.Encoding.ASCII)
            End If
        Else
            Alert("No es posible realizar la exportación debido a que no hay empleados con número de cuenta capturado.")
        End If


    End Sub

    ''' <summary>
    ''' Passes the EnableCFDI element's value to TimbrarCFDILauncher.Launch. A missing element or a
    ''' failed launch is shown as an alert, not thrown.
    ''' </summary>
    Private Sub tsbCFDI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCFDI.Click
        Dim Data As String

        Try
            Data = webMain.Document.GetElementById("EnableCFDI").GetAttribute("value").ToString
        Catch ex As Exception
            Alert(ex.Message)
            Exit Sub
        End Try

        Try
            TimbrarCFDILauncher.Launch(Data)
        Catch ex As Exception
            Alert(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the first element's outer HTML and copies the images and stylesheets it uses into the
    ''' chosen folder, taking them from ClsPath.ProgramImages and ClsPath.Program.
    ''' </summary>
    Private Sub SaveAsHTML()
        Dim dlgSave As New SaveFileDialog
        Dim HTMLContent As String
        Dim ImageFile, FinalImageFile, CSSFile, FinalCSSFile As String

        dlgSave.Filter = "HTML|*.html|Todos los archivos|*.*"
        dlgSave.OverwritePrompt = True

        If dlgSave.ShowDialog() = Windows.Forms.DialogResult.OK Then

            HTMLContent = webMain.Document.All.Item(0).OuterHtml

            For Each ImgElm As HtmlElement In webMain.Document.GetElementsByTagName("IMG")
                ImageFile = IO.Path.GetFileName(ImgElm.GetAttribute("src"))
                FinalImageFile = IO.Path.Combine(IO.Path.GetDirectoryName(dlgSave.FileName), ImageFile)
                ' Only the file name of each src is kept, so every image is looked up in
                ' ClsPath.ProgramImages whatever folder its src names.
                ImageFile = IO.Path.Combine(ClsPath.ProgramImages, ImageFile)

                Try
                    My.Computer.FileSystem.CopyFile(ImageFile, FinalImageFile, True)
                    ' After any successful copy, every src="images/ prefix is removed so the saved
                    ' page points at the copies beside it. A failed copy leaves the HTML
                    ' unchanged.
                    HTMLContent = HTMLContent.Replace("src=""images/", "src=""")
                Catch ex As Exception

                End Try
            Next

            For Each WebBrowserElement As HtmlElement In webMain.Document.GetElementsByTagName("LINK")
                ' Only LINK elements whose markup mentions .css are copied, overwriting files of
                ' the same name; href values are not rewritten, and copy errors are ignored.
                If WebBrowserElement.OuterHtml.ToLower.Contains(".css") Then
                    CSSFile = IO.Path.GetFileName(WebBrowserElement.GetAttribute("href"))
                    FinalCSSFile = IO.Path.Combine(IO.Path.GetDirectoryName(dlgSave.FileName), CSSFile)
                    CSSFile = IO.Path.Combine(ClsPath.Program, CSSFile)

                    Try
                        My.Computer.FileSystem.CopyFile(CSSFile, FinalCSSFile, True)
                    Catch ex As Exception

                    End Try
                End If
            Next

            My.Computer.FileSystem.WriteAllText(dlgSave.FileName, HTMLContent, False)
        End If
    End Sub

End Class

' A base form that keeps three mutually exclusive period-type buttons (week, fortnight, month) in
' step with period, employee and salary data, and builds a column of command buttons whose clicks
' run delegates. It also hooks the Internet Explorer instance behind a WebBrowser control, so each
' form post is sent again with extra fields and callers can block until a page loads.
' UpdatePeriodTypeButtonsEnabled decides which buttons are enabled and which is checked, then
' hands off to PeriodType_CheckedChanged, which raises the selection events and records the
' choice. While loaded, the form is an application message filter that discards browser keys and
' F5 and handles Escape.
Imports SHDocVw
Imports System.Text
Imports System.Reflection
Imports ObbeVo.ModCommon

Public Class frmChild
    Implements IMessageFilter

#Region " handlers "

    ''' <summary>
    ''' Stored in each command button's Tag so the shared click handler can find the delegate to
    ''' run; AddButton always sets NeedsSelectedItem to False.
    ''' </summary>
    Public Class SToolStripButtonTag
        Public ClickEventHandler As ClickHandler
        Public NeedsSelectedItem As Boolean
        Public IsEditButton As Boolean

        Public Sub New(ByVal EventAndler As ClickHandler, ByVal NeedsSelectedItem As Boolean)
            ClickEventHandler = EventAndler
            Me.NeedsSelectedItem = NeedsSelectedItem
        End Sub
    End Class

    Public Delegate Sub ClickHandler()
    ''' <summary>
    ''' One of these four events is raised on every pass through PeriodType_CheckedChanged, and
    ''' SelectedChanged always follows it.
    ''' </summary>
    Public Event SelectedWeek()
    Public Event SelectedFortnight()
    Public Event SelectedMonth()
    Public Event SelectedNone()
    Public Event SelectedChanged()

#End Region

#Region " private fields "

    ''' <summary>
    ''' Set by AttachWebBrowser; Nothing when the browser engine exposes no ActiveX instance.
    ''' </summary>
    Private IE As InternetExplorer
    ''' <summary>
    ''' Shared between WaitForWeb, which sets it and polls it, and IE_DocumentComplete, which clears
    ''' it to end the wait.
    ''' </summary>
    Private WaitingForIE As Boolean
    ''' <summary>
    ''' Set by PreFilterMessage: True after a Backspace key-down message, False after any other
    ''' message carrying the Backspace key code.
    ''' </summary>
    Private BackCancel As Boolean

#End Region

#Region " methods "


    ''' <summary>
    ''' Las instancias de esta forma activan o no los botones para elegir el tipo de periodo dependiendo de su estado
    ''' </summary>
    ''' <remarks></remarks>
#Region " Set readonly meth "
    ''' <summary>
    ''' Shared, so the period type last chosen on any instance is the one a newly loaded instance
    ''' tries to restore.
    ''' </summary>
    Private Shared LastCheckedName As String

    Private _PeriodButtonEnabledsRequireEmployees As Boolean
    ''' <summary>
    ''' The setter re-evaluates the buttons at once, so turning this on can move the check to
    ''' another period type.
    ''' </summary>
    Public Property PeriodButtonEnabledsRequireEmployees() As Boolean
        Get
            Return _PeriodButtonEnabledsRequireEmployees
        End Get
        Set(ByVal value As Boolean)
            _PeriodButtonEnabledsRequireEmployees = value
            UpdatePeriodTypeButtonsEnabled()
        End Set
    End Property

    Private _PeriodButtonEnabledsRequireAssignedSalary As Boolean
    ''' <summary>
    ''' Like the employee requirement, setting this recomputes the enabled and checked buttons
    ''' straight away.
    ''' </summary>
    Property PeriodButtonEnabledsRequireAssignedSalary() As Boolean
        Get
            Return _PeriodButtonEnabledsRequireAssignedSalary
        End Get
        Set(ByVal value As Boolean)
            _PeriodButtonEnabledsRequireAssignedSalary = value
            UpdatePeriodTypeButtonsEnabled()
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Buttons are tested in the order fortnight, month, week; None means no button is checked.
    ''' </summary>
    Public ReadOnly Property CurrentSelectedPeriodType() As ClsPeriod.EPeriodType
        Get
            If tsbFortnight.Checked Then
                Return ClsPeriod.EPeriodType.Fortnight
            ElseIf tsbMonth.Checked Then
                Return ClsPeriod.EPeriodType.Month
            ElseIf tsbWeek.Checked Then
                Return ClsPeriod.EPeriodType.Week
            Else
                Return ClsPeriod.EPeriodType.None
            End If
        End Get
    End Property

    ''' <summary>
    ''' The handlers are removed and added back around the body, so each button ends with exactly
    ''' one Click subscription even when this runs before Load has wired them.
    ''' </summary>
    Private Sub PeriodType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RemovePeriodTypeButtonsHandlers()

        ' A checked sender keeps its check and the other two are cleared. An unchecked sender is
        ' checked again, so clicking the active button still leaves one type selected.
        If sender IsNot Nothing AndAlso CType(sender, ToolStripButton).Checked Then
            tsbFortnight.Checked = sender.Equals(tsbFortnight) AndAlso tsbFortnight.Checked
            tsbMonth.Checked = sender.Equals(tsbMonth) AndAlso tsbMonth.Checked
            tsbWeek.Checked = sender.Equals(tsbWeek) AndAlso tsbWeek.Checked
        ElseIf sender IsNot Nothing Then
            CType(sender, ToolStripButton).Checked = True
        End If

        ' A Nothing sender comes from UpdatePeriodTypeButtonsEnabled when no button is enabled,
        ' and it raises SelectedNone. LastCheckedName is then left as it was.
        If (sender Is Nothing) OrElse (Not (tsbFortnight.Checked OrElse tsbMonth.Checked OrElse tsbWeek.Checked)) Then
            RaiseEvent SelectedNone()
        ElseIf tsbFortnight.Checked Then
            RaiseEvent SelectedFortnight()
            LastCheckedName = tsbFortnight.Name
        ElseIf tsbMonth.Checked Then
            RaiseEvent SelectedMonth()
            LastCheckedName = tsbMonth.Name
        ElseIf tsbWeek.Checked Then
            RaiseEvent SelectedWeek()
            LastCheckedName = tsbWeek.Name
        End If

        RaiseEvent SelectedChanged()

        AddPeriodTypeButtonsHandlers()
    End Sub

    ''' <summary>
    ''' Blocks while pumping messages until DocumentComplete clears the flag. Ready state 4 is
    ''' complete, and the "1" setting accepts 3, interactive. The timeout uses whole seconds, so it
    ''' first trips at 61 seconds, and then the wait ends whatever the ready state.
    ''' </summary>
    Sub WaitForWeb()
        Dim WebTimeout As New Stopwatch
        Dim ReadyState As Integer

        If ReadPrivateProfileString("WaitUntilReadyStateInteractive") = "1" Then _
            ReadyState = WebBrowserReadyState.Interactive Else _
            ReadyState = WebBrowserReadyState.Complete

        WaitingForIE = True
        WebTimeout.Start()

        ' The 100 ms sleep between DoEvents calls keeps the loop from spinning the CPU while the
        ' browser fires its events on this thread.
        Do While WaitingForIE
            My.Application.DoEvents()
            Threading.Thread.Sleep(100)
            If WebTimeout.ElapsedMilliseconds \ 1000 > 60 Then
                Do Until IE.ReadyState = ReadyState
                    My.Application.DoEvents()
                    If WebTimeout.ElapsedMilliseconds \ 1000 > 60 Then
                        WaitingForIE = False
                        Exit Do
                    End If
                Loop
                WaitingForIE = False
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Wired by AttachWebBrowser; without it only the timeout ends WaitForWeb.
    ''' </summary>
    Private Sub IE_DocumentComplete(ByVal pDisp As Object, ByRef URL As Object)
        WaitingForIE = False
    End Sub

    ''' <summary>
    ''' Liga la instancia de Internet Explorer del navegador a IE_BeforeNavigate2 e IE_DocumentComplete.
    ''' Si el motor no da instancia ActiveX (Mono lanza NotSupportedException), IE queda en Nothing.
    ''' </summary>
    Public Sub AttachWebBrowser(ByVal Browser As WebBrowser)
        Try
            IE = CType(Browser.ActiveXInstance, InternetExplorer)
            AddHandler IE.BeforeNavigate2, AddressOf IE_BeforeNavigate2
            AddHandler IE.DocumentComplete, AddressOf IE_DocumentComplete
        Catch ex As NotSupportedException
            IE = Nothing
        End Try
    End Sub

    Private Sub AddPeriodTypeButtonsHandlers()
        AddHandler tsbFortnight.Click, AddressOf PeriodType_CheckedChanged
        AddHandler tsbMonth.Click, AddressOf PeriodType_CheckedChanged
        AddHandler tsbWeek.Click, AddressOf PeriodType_CheckedChanged
    End Sub

    Private Sub RemovePeriodTypeButtonsHandlers()
        RemoveHandler tsbFortnight.Click, AddressOf PeriodType_CheckedChanged
        RemoveHandler tsbMonth.Click, AddressOf PeriodType_CheckedChanged
        RemoveHandler tsbWeek.Click, AddressOf PeriodType_CheckedChanged
    End Sub

    ''' <summary>
    ''' The button is sized one pixel narrower than the right toolstrip. A literal backslash-n in
    ''' Text becomes a real line break, and the tooltip is wrapped at 50 characters.
    ''' </summary>
    Overloads Function AddButton(ByVal Text As String, ByVal ToolTiptext As String, ByVal Icon As Image, ByVal ClickHndlr As ClickHandler) As ToolStripButton
        Dim Tsb As New ToolStripButton

        With Tsb
            .AutoSize = False
            .ImageAlign = ContentAlignment.MiddleLeft
            .Image = Icon
            .ImageScaling = ToolStripItemImageScaling.None
            .Size = New Size(tlsRightButtons.Width - 1, 50)
            .Text = "  " & Text.Replace("\n", ControlChars.NewLine)
            .ToolTipText = SplitLongText(ToolTiptext, 50)
            .TextAlign = ContentAlignment.MiddleLeft
            .TextImageRelation = TextImageRelation.ImageBeforeText
            .Tag = New SToolStripButtonTag(ClickHndlr, False)
            .Font = New Font("Arial", 9.75!)
        End With
        tlsRightButtons.Items.Add(Tsb)
        ' Every button shares one Click handler, which runs the delegate stored in its Tag.
        AddHandler Tsb.Click, AddressOf TsbRightButton_Click

        Return Tsb
    End Function

    ''' <summary>
    ''' A greedy word wrap in which each word counts its trailing space. With a limit of 10, "aaaa
    ''' bbbb cccc" reaches counts of 5 and then 10, which fit, and then 15, which breaks, giving
    ''' "aaaa bbbb" and "cccc" on two lines. A word longer than the limit is never split.
    ''' </summary>
    Private Function SplitLongText(ByVal Text As String, ByVal MaxLineCharCount As Integer) As String
        Dim Words As String() = Text.Split(" "c)
        Dim Ret As String = String.Empty
        Dim Count As Integer
        For Each Word As String In Words
            Count += Word.Length + 1
            If Count > MaxLineCharCount Then
                Count = Word.Length
                ' No line break is added before the first word, so an over-long first word doesn't
                ' produce an empty first line.
                Ret += If(Ret = String.Empty, String.Empty, ControlChars.CrLf) & Word & " "
            Else
                Ret += Word & " "
            End If
        Next
        Return Ret.Trim
    End Function

    WriteOnly Property QuickInfo() As String
        Set(ByVal value As String)
            ' ParentForm must be a frmMain, or the cast throws.
            CType(ParentForm, frmMain).lblQuickInfo.Text = value
        End Set
    End Property

    Private Sub TsbRightButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With CType(CType(sender, ToolStripButton).Tag, SToolStripButtonTag)
            .ClickEventHandler()
        End With
    End Sub

#End Region

#Region " handles "

    Public Sub New()
        InitializeComponent()
    End Sub


    Private Sub FrmChild_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This pairs with the AddMessageFilter in Load, so a closed form stops filtering keys.
        Application.RemoveMessageFilter(Me)
    End Sub

    Private Sub FrmChild_Load(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
               Handles MyBase.Load
        If MainForm IsNot Nothing Then MainForm.CtrSelectedPeriod.UpdateData()
        ' A call of UpdatePeriodTypeButtonsEnabled before Load has already added them.
        RemovePeriodTypeButtonsHandlers()
        AddPeriodTypeButtonsHandlers()
        UpdatePeriodTypeButtonsEnabled()
        Application.AddMessageFilter(Me)
    End Sub

    ''' <summary>
    ''' The button to check is chosen in three steps. Any currently checked button wins, then the
    ''' one named by LastCheckedName, and fortnight is the default. If that button ends up disabled,
    ''' the first enabled one in the order fortnight, week, month is checked instead.
    ''' </summary>
    Public Sub UpdatePeriodTypeButtonsEnabled()
        Dim LastChecked As ToolStripButton = Nothing
        Dim WantToCheck As ToolStripButton = tsbFortnight

        If LastCheckedName IsNot Nothing Then
            If LastCheckedName = tsbMonth.Name Then
                WantToCheck = tsbMonth
            ElseIf LastCheckedName = tsbWeek.Name Then
                WantToCheck = tsbWeek
            End If
        End If


        If tsbWeek.Checked Then
            WantToCheck = tsbWeek
        ElseIf tsbFortnight.Checked Then
            WantToCheck = tsbFortnight
        ElseIf tsbMonth.Checked Then
            WantToCheck = tsbMonth
        End If

        ' All checks are cleared first, so at most one button is checked when the method ends.
        tsbWeek.Checked = False
        tsbMonth.Checked = False
        tsbFortnight.Checked = False

        ' Each requirement only narrows the enabled state: a button stays enabled only if periods
        ' of its type exist and every requirement that is switched on also holds.
        tsbWeek.Enabled = ClsPeriod.ThereAreWeekPeriods
        tsbFortnight.Enabled = ClsPeriod.ThereAreFortnightPeriods
        tsbMonth.Enabled = ClsPeriod.ThereAreMonthPeriods

        If _PeriodButtonEnabledsRequireEmployees Then
            tsbWeek.Enabled = tsbWeek.Enabled AndAlso ClsPeriod.ThereAreWeekActiveEmployees
            tsbFortnight.Enabled = tsbFortnight.Enabled AndAlso ClsPeriod.ThereAreFortnightActiveEmployees
            tsbMonth.Enabled = tsbMonth.Enabled AndAlso ClsPeriod.ThereAreMonthActiveEmployees
        End If

        If _PeriodButtonEnabledsRequireAssignedSalary Then
            tsbWeek.Enabled = tsbWeek.Enabled AndAlso ClsPeriod.AllWeekActiveEmployeesHaveAssingnedSalary
            tsbFortnight.Enabled = tsbFortnight.Enabled AndAlso ClsPeriod.AllFortnightActiveEmployeesHaveAssingnedSalary
            tsbMonth.Enabled = tsbMonth.Enabled AndAlso ClsPeriod.AllMonthActiveEmployeesHaveAssingnedSalary
        End If

        ' For example, if week is checked but there are no week periods and fortnight is enabled,
        ' fortnight becomes checked. If no button is enabled, LastChecked stays Nothing.
        If WantToCheck.Equals(tsbFortnight) AndAlso tsbFortnight.Enabled Then
            LastChecked = tsbFortnight
        ElseIf WantToCheck.Equals(tsbWeek) AndAlso tsbWeek.Enabled Then
            LastChecked = tsbWeek
        ElseIf WantToCheck.Equals(tsbMonth) AndAlso tsbMonth.Enabled Then
            LastChecked = tsbMonth
        ElseIf tsbFortnight.Enabled Then
            LastChecked = tsbFortnight
        ElseIf tsbWeek.Enabled Then
            LastChecked = tsbWeek
        ElseIf tsbMonth.Enabled Then
            LastChecked = tsbMonth
        End If

        If LastChecked IsNot Nothing Then LastChecked.Checked = True

        ' This is called directly rather than through Click, so the events fire even though no
        ' button was clicked.
        PeriodType_CheckedChanged(LastChecked, New System.EventArgs)

    End Sub

    Private Sub IE_BeforeNavigate2(ByVal pDisp As Object, ByRef URL As Object, ByRef Flags As Object, ByRef TargetFrameName As Object, ByRef PostData As Object, ByRef Headers As Object, ByRef Cancel As Boolean)
        Dim PostDataStr As String

        If PostData Is Nothing Then PostData = New Byte(0) {}

        PostDataStr = System.Text.Encoding.ASCII.GetString(CType(PostData, Byte()))
        ' Each of these three percent-encoded characters in the original body is replaced by a
        ' question mark.
        PostDataStr = PostDataStr.Replace("%27", "?")
        PostDataStr = PostDataStr.Replace("%22", "?")
        PostDataStr = PostDataStr.Replace("%7E", "?")

        ' The re-posted navigation raises this event again. The marker field lets that second pass
        ' through unchanged, so the post isn't rewritten forever.
        If PostDataStr.Contains("EMKTTHL") Then Exit Sub

        ' The new body puts the marker field first, then the database file name with forward
        ' slashes and percent-encoded, then the original fields.
        PostDataStr = ("EMKTTHL=11010010&path=" & Uri.EscapeDataString(ClsDatabase.FileName.Replace("\", "/")) & "&" & PostDataStr)
        ' The last character of the body is dropped, the foo field is appended, and the body ends
        ' with a zero character. With an empty original body this yields "...&path=X&&foo=nothing"
        ' followed by the zero character.
        PostDataStr = PostDataStr.Substring(0, PostDataStr.Length - 1) & "&foo=nothing" & Chr(0)

        Dim bytes As Byte() = System.Text.Encoding.ASCII.GetBytes(PostDataStr)
        ' The original navigation is cancelled and the same URL is posted again with the new body
        ' and a form-urlencoded header.
        Cancel = True
        IE.Navigate2(URL.ToString, Flags, System.Reflection.Missing.Value, bytes, "Content-Type: application/x-www-form-urlencoded" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerHidden()> Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        ' The virtual-key code is the low 16 bits of WParam. Returning True discards the message,
        ' and False lets it through.
        Dim VirtualKey As Keys = CType(m.WParam.ToInt64 And &HFFFF, Keys)

        Select Case VirtualKey
            ' These keys are discarded on key-down and key-up alike (257 is WM_KEYUP).
            Case Keys.BrowserBack, Keys.BrowserForward, Keys.BrowserRefresh, Keys.BrowserStop, Keys.BrowserSearch, Keys.BrowserFavorites, Keys.BrowserHome
                ' Key-down is message 256, so F5 below is blocked only on key-down.
                If m.Msg = 256 OrElse m.Msg = 257 Then Return True
            Case Keys.Back
                BackCancel = (m.Msg = 256)
            Case Keys.F5
                If m.Msg = 256 Then Return True
            Case Keys.Escape
                Dim ModalForm As Boolean
                ' Escape does nothing while any frmModalWeb is open. Otherwise, the form returns
                ' Cancel as its dialog result when CanClose allows it.
                For Each Form As Object In My.Application.OpenForms
                    If TypeOf Form Is frmModalWeb Then
                        ModalForm = True
                        Exit For
                    End If
                Next
                If Not ModalForm AndAlso CanClose() Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                End If
            Case Else
                If m.Msg = 256 AndAlso My.Computer.Keyboard.CtrlKeyDown AndAlso (VirtualKey <> Keys.C) AndAlso (VirtualKey <> Keys.V) AndAlso (VirtualKey <> Keys.X) Then
                End If
        End Select

        ' Backspace, Escape and all other keys are passed on to their normal handling.
        Return False
    End Function

#End Region

End Class

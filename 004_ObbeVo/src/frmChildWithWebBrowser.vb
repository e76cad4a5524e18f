''' <summary>
''' Hosts a page in webMain with a print button and steers its navigation: an address whose last
''' segment starts with "[BLANK]" opens in a modal frmModalWeb, one containing "blank.html" is
''' cancelled, and any other address loads normally. Each loaded page gets a white background, an
''' onselectstart handler that blocks text selection outside INPUT elements, and then raises
''' DocumentCompleted. That handler is detached before a normal navigation and when the form closes,
''' and EnableAll(False) and EnableAll(True) bracket each load.
''' </summary>
Public Class frmChildWithWebBrowser
#Region "Params and properties"

#Region "Events"

    Public Event DocumentCompleted()

#End Region


#End Region

#Region "Subs and functions"
    Public Sub AddPrintButton()

        AddButton("&Imprimir", "Abrir el cuadro de diálogo de selección de impresora e imprimir", ModCommon.Img32("Print"), New frmChild.ClickHandler(AddressOf Print_Click))

    End Sub

    Private Sub Print_Click()

        Me.webMain.ShowPrintDialog()

    End Sub

    Private Sub FrmChildWithWebBrowser_FormClosing(ByVal sender As Object, _
                                                   ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Detachonselectstart()
    End Sub

    Private Sub WebMain_DocumentCompleted(ByVal sender As Object, _
                                          ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webMain.DocumentCompleted
        webMain.Document.BackColor = Color.White
        webMain.Document.Body.AttachEventHandler("onselectstart", AddressOf Onselectstart)
        RaiseEvent DocumentCompleted()
        EnableAll(True)

    End Sub

    Sub Onselectstart(ByVal sender As Object, _
                      ByVal e As EventArgs)

        Dim oEventObject As Object = webMain.Document.Window.DomWindow.event
        ' Setting returnValue to False cancels the selection, so selection is allowed only when it
        ' starts in an INPUT element. The event object is reached late-bound.
        oEventObject.returnValue = (oEventObject.srcElement.tagName = "INPUT")

    End Sub


    Private Sub Detachonselectstart()
        Try
            ' The null-conditional operators cover a form closing before any document exists; any
            ' other error from the detach is swallowed.
            webMain.Document?.Body?.DetachEventHandler("onselectstart", AddressOf Onselectstart)
        Catch oEx As Exception

        End Try
    End Sub

    Private Sub WebMain_Navigating(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles webMain.Navigating

        Dim strTarget As String
        Dim strCaption As String
        Dim lngWidth, lngHeight As Integer
        Dim strUrl(), strQuery As String

        ' The last "/" segment is the query, and the base is everything before that slash. For
        ' "a/b/[BLANK]T|600|400|p.html" this gives the target "T", a 600 by 400 window, and
        ' "a/b/p.html" as the address.
        strUrl = e.Url.ToString.Split("/")
        strQuery = strUrl(strUrl.Length - 1)
        Dim strBaseUrl As String = e.Url.ToString.Remove(e.Url.ToString.Length - strQuery.Length - 1)

        If strQuery.StartsWith("[BLANK]") Then
            strUrl = strQuery.Replace("[BLANK]", String.Empty).Split("|")

            strTarget = strUrl(0)
            lngWidth = CInt(strUrl(1))
            lngHeight = CInt(strUrl(2))

            Using oFrm As New frmModalWeb
                oFrm.TopToolbar = True
                oFrm.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
                oFrm.ShowDialog(strTarget, strBaseUrl & "/" & strUrl(3), Nothing, lngWidth, lngHeight)
            End Using

            ' The modal form has already shown the page, so webMain stays on its current document.
            e.Cancel = True

        ElseIf e.Url.ToString.ToLower.Contains("blank.html") Then
            e.Cancel = True
            EnableAll(False)
        Else
            Detachonselectstart()
            EnableAll(False)
        End If
    End Sub

#End Region

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        AttachWebBrowser(Me.webMain)
    End Sub
End Class

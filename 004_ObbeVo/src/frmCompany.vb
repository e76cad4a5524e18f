''' <summary>
''' Shows the company page in the embedded browser and adds toolbar buttons to edit company details
''' and outsourcing settings, to print, and to open the database folder. Load hides the period-type
''' strip, registers the buttons and then calls UpdateContents, which navigates webMain to the
''' company page and calls WaitForWeb. Each edit button opens a frmModalWeb with the same
''' file-element IDs, reloads the page only when the dialog returns OK, and disposes the dialog in
''' both cases.
''' </summary>
Public Class frmCompany

#Region " Events "
    Private Sub frmCompany_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tlsPeriodType.Visible = False
        Me.AddButton("&Editar información", "Editar la información de la empresa", ModCommon.Img32("Edit"), New ClickHandler(AddressOf Edit_Click))
        Me.AddButton("&Subcontratación", "Agregue parámetros de subcontratación", ModCommon.Img32("Outsourcing"), New ClickHandler(AddressOf Outsourcing_Click))
        Me.AddPrintButton()
        Me.AddButton("&Bases de datos", "Abra la ubicación de la base de datos", ModCommon.Img32("Folder"), New ClickHandler(AddressOf Path_Click))
        Me.QuickInfo = "Edite la información y el logotipo de la empresa que se muestran en los recibos de pago."
        UpdateContents()
    End Sub

    Private Sub Path_Click()
        Try
            ' Opens the folder that holds the current database file; any exception is caught and
            ' ignored, so a failure shows no message.
            System.Diagnostics.Process.Start(IO.Path.GetDirectoryName(ClsDatabase.FilePath))
        Catch ex As Exception

        End Try
    End Sub
    Private Sub UpdateContents()
        webMain.Navigate(ClsPath.Company)
        WaitForWeb()
    End Sub

    Private Sub Edit_Click()
        Dim frm As New frmModalWeb
        frm.SelectedFileElementID = "SelectedFile"
        frm.SelectedFileInTempElementID = "SelectedFileInTemp"
        If frm.ShowDialog("Información de la empresa", ClsPath.CompanyEdit, 2, 510, 720) = Windows.Forms.DialogResult.OK Then
            UpdateContents()
        End If
        frm.Dispose()
    End Sub

    Private Sub Outsourcing_Click()
        Dim frm As New frmModalWeb
        frm.SelectedFileElementID = "SelectedFile"
        frm.SelectedFileInTempElementID = "SelectedFileInTemp"
        If frm.ShowDialog("Subcontratación", ClsPath.CompanyOutsourcingEdit, 2, 538, 210) = Windows.Forms.DialogResult.OK Then
            UpdateContents()
        End If
        frm.Dispose()
    End Sub

#End Region

End Class

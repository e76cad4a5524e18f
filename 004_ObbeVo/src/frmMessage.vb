Public Class frmMessage

    ''' <summary>
    ''' The caller must close this form, because it has no buttons and no control box.
    ''' </summary>
    Public Sub New(ByVal Text As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lblMessageDetails.Text = Text

    End Sub

End Class

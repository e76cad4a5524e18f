Public NotInheritable Class frmSplashScreen

    ''' <summary>
    ''' InitializeComponent creates picMain and the borderless, centered layout.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

    End Sub

End Class

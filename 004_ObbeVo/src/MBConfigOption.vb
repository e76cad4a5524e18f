''' <summary>
''' Opciones de configuración de los diálogos web (frmModalWeb.ShowDialog): Default no regresa en
''' el historial cuando la página informa un error.
''' </summary>
Public Enum MBConfigOption
    [Default] = 0
End Enum

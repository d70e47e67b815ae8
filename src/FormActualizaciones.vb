Public Class FormActualizaciones
    Inherits System.Windows.Forms.Form
End Class

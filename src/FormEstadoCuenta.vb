Public Class FormEstadoCuenta
    Inherits System.Windows.Forms.Form
End Class

''' <summary>
''' For each name in a fixed list of support files, calls BajarArchivo and lists either the file's
''' size in bytes, read from PathDescargar, or a failure note.
''' </summary>
Public Class FormActualizaciones

    ''' <summary>
    ''' Downloads the program's support files again and lists what each download got.
    ''' </summary>
    Private Sub FormActualizaciones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ListBoxArchivos.Items.Clear()
        For Each Archivo As String In {"Bytescout.BarCode.dll", "p12-cyravia.p12", "Ayuda Pna.pdf", "PagoMisCuentas.jpg", "logo BERSA.png", "LinkPagos.jpg", "Pagar.jpg"}
            If BajarArchivo(Archivo) Then
                ListBoxArchivos.Items.Add(Archivo & ": " & FileLen(System.IO.Path.Combine(PathDescargar, Archivo)) & " bytes")
            Else
                ListBoxArchivos.Items.Add(Archivo & ": no se pudo descargar")
            End If
        Next
    End Sub

End Class

''' <summary>
''' The font of the declaration's PDF where PDFsharp finds none of the system's: the DejaVu or
''' Liberation Sans faces that Linux keeps in its fonts folder. Under Windows PDFsharp takes Arial.
''' </summary>
Public Class FuentesPDF
    Implements IFontResolver

    Private Shared ReadOnly Archivos As String() = {"/usr/share/fonts/truetype/dejavu/DejaVuSans{0}.ttf", "/usr/share/fonts/truetype/liberation/LiberationSans{1}.ttf"}

    Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        Return New FontResolverInfo(If(bold, "Bold", "Regular"))
    End Function

    Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
        For Each Archivo As String In Archivos
            Archivo = String.Format(Archivo, If(faceName = "Bold", "-Bold", ""), "-" & faceName)
            If System.IO.File.Exists(Archivo) Then Return System.IO.File.ReadAllBytes(Archivo)
        Next
        Return Nothing
    End Function

End Class

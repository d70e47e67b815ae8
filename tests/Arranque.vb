<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Arranque

    ''' <summary>
    ''' Each Dominios row comes out as "id=text=number", and each schema statement comes out as its
    ''' own text, all in one sorted column, so two runs can be compared line by line for any change
    ''' to the domain data or to the tables.
    ''' </summary>
    Private Const Estado As String = "SELECT IdDominio || '=' || IFNULL(DatoTexto, '') || '=' || IFNULL(DatoNumerico, '') AS Fila FROM Dominios " &
                                     "UNION ALL SELECT sql FROM sqlite_master WHERE sql IS NOT NULL ORDER BY 1"

    <Fact>
    Public Sub ArrancaConBaseNuevaYLaCompleta()
        Dim f = Abrir()
        Dim Antes As List(Of String)
        Try
            Assert.Equal("Aplicativo Recaudación", f.Text)
            Assert.True(f.UltraExplorerBar1.Enabled)
            Assert.True(f.UltraExplorerBarContainerControl1.Visible)
            Assert.True(f.UltraExplorerBarContainerControl2.Visible)
            Assert.False(f.UltraExplorerBarContainerControl3.Visible)
            Assert.NotNull(f.PictureBox1.Image)
            Assert.Equal(12, f.ImageList.Images.Count)
            Assert.Empty(Consultar("SELECT Verificada AS Fila FROM Empresas"))
            Assert.Empty(Consultar("SELECT FechaBaja AS Fila FROM Empleados"))
            ' A new database must start with the contact domains empty and the IMPREA and PORAUT
            ' flags set to N.
            Assert.Equal({"CONAPE=", "CONDOM=", "CONLOC=", "CONMAIL=", "CONTEL=", "IMPREA=N", "PORAUT=N"},
                         Consultar("SELECT IdDominio || '=' || DatoTexto AS Fila FROM Dominios " &
                                   "WHERE IdDominio LIKE 'CON%' OR IdDominio IN ('IMPREA', 'PORAUT') ORDER BY 1"))
            ' The state is taken before Cerrar so that it can be compared with the state after a
            ' second start.
            Antes = Consultar(Estado)
        Finally
            Cerrar()
        End Try
        ' Starting again on the database that the first start completed must change neither a
        ' domain row nor the schema.
        Abrir(BaseNueva:=False)
        Try
            Assert.Equal(Antes, Consultar(Estado))
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub ArreglaCommaWinEscribePuntoConComaDecimal()
        Dim Cultura = Threading.Thread.CurrentThread.CurrentCulture
        ' Under es-AR the decimal separator is a comma, so this is the case where the conversion
        ' has something to replace.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-AR")
        Try
            Assert.Equal("1234.5", ArreglaCommaWin(1234.5))
            ' CDec reads "1234,50" as 1234.5 under es-AR, and Format writes it back with a comma,
            ' giving "1234,50". The test requires that this string and the plain number both come
            ' out as "1234.5".
            Assert.Equal("1234.5", ArreglaCommaWin(Format(CDec("1234,50"), "######0.00")))
        Finally
            ' The culture is put back even if an assertion fails, so that the tests that follow on
            ' this thread keep their own culture.
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
        End Try
    End Sub

End Class

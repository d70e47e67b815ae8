Imports System.Data.SqlServerCe
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop

Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on a click of the first-due-date option but branches on whether the second option is
    ''' checked. When it is, this handler enables the date picker and may recompute interest.
    ''' Otherwise it removes interest through SacaIntereses, unless the form is starting, the grid
    ''' is loading or IniciaGroupGenerar is set.
    ''' </summary>
    Private Sub RadioButtonPrimerVencimiento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPrimerVencimiento.Click

        If RadioButtonSegundoVencimiento.Checked = True Then

            SelecSegundoVencimiento = True
            LabelFechaVencimiento.Enabled = False
            DateTimePickerSegundoVencimiento.Enabled = True


            If RadioButtonSegundoVencimiento.Checked = True Then

                ' A picker date earlier than the first due date skips both the interest step and
                ' the picker reset below.
                If DateTimePickerSegundoVencimiento.Value.Date >= DateValue(LabelFechaVencimiento.Text) Then


                    ' When NumTotalAporte is zero, no interest is computed and the choice goes
                    ' back to the first due date.
                    If NumTotalAporte <> 0 Then
                        If CargandoGrillaDeclara = False Then
                            ' CambiaSegundoVenc is True only while CalcularIntereses may run, and
                            ' interest is computed only for a strictly later date. A picker date
                            ' of 20/03 against a due date of 15/03 computes; an equal date does
                            ' not.
                            CambiaSegundoVenc = True
                            If DateTimePickerSegundoVencimiento.Value.Date > DateValue(LabelFechaVencimiento.Text) Then
                                CalcularIntereses()
                            End If
                            CambiaSegundoVenc = False
                        End If
                    Else
                        RadioButtonPrimerVencimiento.Checked = True
                    End If

                    ' The picker is then set back to the first due date, but only when that date
                    ' fits under MaxDate, since a Value above MaxDate throws.
                    If DateValue(LabelFechaVencimiento.Text) <= DateTimePickerSegundoVencimiento.MaxDate Then
                        DateTimePickerSegundoVencimiento.Value = DateValue(LabelFechaVencimiento.Text)
                    End If
                End If
            End If
            ' SelecSegundoVencimiento stays True after this branch; nothing in this handler resets
            ' it.
            SelecSegundoVencimiento = True
        Else

            ' SelecPrimerVencimiento is True only while SacaIntereses may run, and is cleared
            ' again at the end of this branch.
            SelecPrimerVencimiento = True
            LabelFechaVencimiento.Enabled = True
            DateTimePickerSegundoVencimiento.Enabled = False

            If IniciaPrograma = False Then


                If CargandoGrillaDeclara = False Then

                    If IniciaGroupGenerar = False Then
                        SacaIntereses()
                    End If
                End If
            End If
            SelecPrimerVencimiento = False
        End If


    End Sub

#Region "Bejerman"
    ''' <summary>
    ''' First step of the Bejerman import: opens the chosen workbook in Excel and lists its sheets.
    ''' FileName is set to "*.*" before the dialog as a marker, so a cancelled dialog leaves it
    ''' unchanged and hides the panel. The Excel application and workbook stay open in objXLApp and
    ''' objXLWb until ButtonProcesaBejerman or ButtonCierraBejerman closes them.
    ''' </summary>
    Private Sub ButtonBejerman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBejerman.Click

        ' Clearing the sheet list and the four column lists keeps entries from an earlier workbook
        ' out of this import.
        ComboBoxSheet.Items.Clear()
        ComboBoxAporte.Items.Clear()
        ComboBoxCUIL.Items.Clear()
        ComboBoxCuota.Items.Clear()
        ComboBoxRemuneracion.Items.Clear()

        OpenFileDialogEmpleados.Filter = "*.xls;*.xlsx|*.xls;*.xlsx"
        OpenFileDialogEmpleados.FileName = "*.*"
        OpenFileDialogEmpleados.ShowDialog()

        If OpenFileDialogEmpleados.FileName <> "*.*" Then

            PanelOpciones.Visible = False
            PanelEstructuraBejerman.Visible = True

            objXLApp = New Microsoft.Office.Interop.Excel.Application
            objXLWb = objXLApp.Workbooks.Open(OpenFileDialogEmpleados.FileName)

            Dim objXLWs2 As Object
            For Each objXLWs2 In objXLWb.Worksheets
                ComboBoxSheet.Items.Add(objXLWs2.Name)
            Next


        Else
            PanelEstructuraBejerman.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Releases the COM reference and then forces a collection so the Excel objects can be freed. A
    ''' failure to release is swallowed.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        'Libera el recurso COM
        Try
            Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Picking a sheet stores it in objXLWs with its used column and row counts, which
    ''' ButtonProcesaBejerman later reads. Row 1's cells become the entries of all four column lists
    ''' in column order, so a list's SelectedIndex plus 1 is the column number: a header in the
    ''' third column sits at index 2.
    ''' </summary>
    Private Sub ComboBoxSheet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSheet.SelectedIndexChanged
        SheetBejerman = CStr(ComboBoxSheet.SelectedItem)
        If Trim(SheetBejerman) <> "" Then
            objXLWs = objXLWb.Worksheets(SheetBejerman)

            ColumnasBejerman = objXLWs.UsedRange.Columns.Count
            FilasBejerman = objXLWs.UsedRange.Rows.Count

            Dim i As Integer
            Dim Letra As String

            ComboBoxAporte.Items.Clear()
            ComboBoxCUIL.Items.Clear()
            ComboBoxCuota.Items.Clear()
            ComboBoxRemuneracion.Items.Clear()

            For i = 1 To ColumnasBejerman
                ' Appending "" turns an empty header cell into an empty entry, which keeps every
                ' list aligned with the columns.
                Letra = objXLWs.Cells(1, i).value & ""
                ComboBoxAporte.Items.Add(Letra)
                ComboBoxCUIL.Items.Add(Letra)
                ComboBoxCuota.Items.Add(Letra)
                ComboBoxRemuneracion.Items.Add(Letra)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Replaces the declaration rows of the company, period and type (O when Original is checked, R
    ''' otherwise) with the sheet's rows, all in one transaction. A sheet and the CUIL,
    ''' Remuneracion, Aporte and Cuota columns must be chosen first.
    ''' </summary>
    Private Sub ButtonProcesaBejerman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProcesaBejerman.Click

        Try

            myTrans = conn.BeginTransaction()
            ' The delete runs first inside the transaction, so a failure later rolls it back as
            ' well and the old rows survive.
            cmd = New SqlCeCommand("DELETE FROM Declaras WHERE Empresa = " & IdEmpresa & " AND Periodo = " & MaskedTextBoxPeriodo.Text & "  AND Tipo = '" & IIf(RadioButtonOriginal.Checked = True, "O", "R") & "' ", conn)
            cmd.Transaction = myTrans
            cmd.ExecuteNonQuery()

            Dim i As Integer
            Dim CUIL As String
            Dim IdEmpleado As Long
            ' Row 1 holds the headers, so the data starts at row 2.
            For i = 2 To FilasBejerman

                ' The cell's 11 digits are split 2-8-1 with dashes to match the stored CUIL form:
                ' "20123456789" becomes "20-12345678-9".
                CUIL = Mid(objXLWs.Cells(i, ComboBoxCUIL.SelectedIndex + 1).value, 1, 2) & "-" _
                & Mid(objXLWs.Cells(i, ComboBoxCUIL.SelectedIndex + 1).value, 3, 8) & "-" _
                & Mid(objXLWs.Cells(i, ComboBoxCUIL.SelectedIndex + 1).value, 11, 1)

                cmd = New SqlCeCommand("SELECT IdEmpleado FROM Empleados WHERE Empresa = " & IdEmpresa & " AND CUIL = @CUIL", conn)
                cmd.Parameters.AddWithValue("@CUIL", CUIL)
                Dim rs As SqlCeDataReader = cmd.ExecuteReader

                ' A CUIL with no matching employee, or with a NULL id, is skipped without an
                ' error.
                If rs.Read Then
                    IdEmpleado = IIf(IsDBNull(rs("IdEmpleado")), 0, rs("IdEmpleado"))

                    If IdEmpleado <> 0 Then
                        ' Remuneracion is stored as read, while Aporte and Cuota are negated. Each
                        ' value is formatted to two decimals, and ArreglaCommaWin then writes it
                        ' with a point. A Cuota cell of 1500 is stored as -1500, and Intereses and
                        ' Otros start at 0.
                        cmd = New SqlCeCommand("INSERT INTO Declaras " _
                                             & "( Periodo, Tipo, Empresa, Empleado, Remuneracion, Aporte, Cuota, Intereses, Otros ) " _
                                             & "VALUES ( " & MaskedTextBoxPeriodo.Text & ", '" & IIf(RadioButtonOriginal.Checked = True, "O", "R") & "', " _
                                             & IdEmpresa & " , " & IdEmpleado & ", " _
                                             & ArreglaCommaWin(Format(CDec(objXLWs.Cells(i, ComboBoxRemuneracion.SelectedIndex + 1).value), "######0.00")) & ", " _
                                             & ArreglaCommaWin(Format(CDec(objXLWs.Cells(i, ComboBoxAporte.SelectedIndex + 1).value) * -1, "######0.00")) & ", " _
                                             & ArreglaCommaWin(Format(CDec(objXLWs.Cells(i, ComboBoxCuota.SelectedIndex + 1).value) * -1, "######0.00")) & ", 0, 0 )", conn)
                        cmd.Transaction = myTrans
                        cmd.ExecuteNonQuery()
                    End If
                End If
                ' The reader is closed before the next row creates its own command.
                rs.Close()

            Next

            myTrans.Commit(CommitMode.Immediate)

            CargarGrillaDeclara()

        Catch ex As Exception
            ' On any error everything, the delete included, is rolled back. Exit Sub then leaves
            ' the workbook open and the panel shown, so the user can retry or close it.
            myTrans.Rollback()
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' The workbook is closed, Excel quit and both COM references released only after a
        ' successful commit.
        objXLWb.Close()
        objXLApp.Quit()
        releaseObject(objXLApp)
        releaseObject(objXLWb)

        PanelEstructuraBejerman.Visible = False
        PanelOpciones.Visible = True

    End Sub

    ''' <summary>
    ''' Stores the choice as 'S' or 'N' in the Dominios row PORAUT, with each write committed at
    ''' once, and mirrors it in CalculaPorcentaje.
    ''' </summary>
    Private Sub CheckBoxCalculaPorcentaje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCalculaPorcentaje.Click
        If CheckBoxCalculaPorcentaje.Checked = True Then
            myTrans = conn.BeginTransaction()
            cmd = New SqlCeCommand("UPDATE Dominios SET DatoTexto = 'S' WHERE IdDominio = 'PORAUT'", conn)
            cmd.Transaction = myTrans
            cmd.ExecuteNonQuery()
            myTrans.Commit(CommitMode.Immediate)

            CalculaPorcentaje = True
        Else
            myTrans = conn.BeginTransaction()
            cmd = New SqlCeCommand("UPDATE Dominios SET DatoTexto = 'N' WHERE IdDominio = 'PORAUT'", conn)
            cmd.Transaction = myTrans
            cmd.ExecuteNonQuery()
            myTrans.Commit(CommitMode.Immediate)

            CalculaPorcentaje = False
        End If

    End Sub

#End Region
#Region "Hollistor"

    ''' <summary>
    ''' Hollistor import: reads a fixed-width text file line by line and, like the Bejerman import,
    ''' replaces the company, period and type's declaration rows in one transaction. A cancelled
    ''' dialog leaves FileName at the "*.*" marker, and nothing is done.
    ''' </summary>
    Private Sub ButtonHollistor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHollistor.Click

        Dim linea As String = ""

        OpenFileDialogEmpleados.Filter = "*.txt|*.*"
        OpenFileDialogEmpleados.FileName = "*.*"
        OpenFileDialogEmpleados.ShowDialog()

        If OpenFileDialogEmpleados.FileName <> "*.*" Then
            Try
                ' Lets the form repaint after the dialog closes, before the import starts working
                ' on the UI thread.
                System.Windows.Forms.Application.DoEvents()

                myTrans = conn.BeginTransaction()
                ' File number 1 is fixed, and the Finally block closes it whether the import
                ' commits or fails.
                FileOpen(1, OpenFileDialogEmpleados.FileName, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)

                cmd = New SqlCeCommand("DELETE FROM Declaras WHERE Empresa = " & IdEmpresa & " AND Periodo = " & MaskedTextBoxPeriodo.Text & "  AND Tipo = '" & IIf(RadioButtonOriginal.Checked = True, "O", "R") & "' ", conn)
                cmd.Transaction = myTrans
                cmd.ExecuteNonQuery()
                Dim IdEmpleado As Long

                Do While Not EOF(1) ' Loop hasta el fin del archivo
                    linea = LineInput(1) ' Lee y asigna la línea a la variable "linea"

                    cmd = New SqlCeCommand("SELECT IdEmpleado FROM Empleados WHERE Empresa = " & IdEmpresa & " AND CUIL = @CUIL", conn)
                    ' Mid is 1-based: the CUIL's 11 characters start at position 132 and are
                    ' rejoined 2-8-1 with dashes.
                    cmd.Parameters.AddWithValue("@CUIL", Mid(linea, 132, 2) & "-" & Mid(linea, 134, 8) & "-" & Mid(linea, 142, 1))
                    Dim rs As SqlCeDataReader = cmd.ExecuteReader

                    If rs.Read Then
                        IdEmpleado = IIf(IsDBNull(rs("IdEmpleado")), 0, rs("IdEmpleado"))

                        If IdEmpleado <> 0 Then
                            ' Each amount is a 10-character field, at positions 372, 384 and 396.
                            ' Its points are removed and it is divided by 100, so "0000123456"
                            ' becomes 1234.56. Dashes are stripped from Aporte and Cuota, so they
                            ' are stored positive, unlike the Bejerman import's negated values.
                            cmd = New SqlCeCommand("INSERT INTO Declaras " _
                                             & "( Periodo, Tipo, Empresa, Empleado, Remuneracion, Aporte, Cuota, Intereses, Otros ) " _
                                             & "VALUES ( " & MaskedTextBoxPeriodo.Text & ", '" & IIf(RadioButtonOriginal.Checked = True, "O", "R") & "', " _
                                             & IdEmpresa & " , " & IdEmpleado & ", " _
                                             & ArreglaCommaWin(CDbl(Replace(Mid(linea, 372, 10), ".", "")) / 100) & ", " _
                                             & ArreglaCommaWin(CDbl(Replace(Replace(Mid(linea, 384, 10), "-", ""), ".", "")) / 100) & ", " _
                                             & ArreglaCommaWin(CDbl(Replace(Replace(Mid(linea, 396, 10), "-", ""), ".", "")) / 100) & ", 0, 0 )", conn)
                            cmd.Transaction = myTrans
                            cmd.ExecuteNonQuery()
                        End If
                    End If
                    rs.Close()
                Loop

                myTrans.Commit(CommitMode.Immediate)
                CargarGrillaDeclara()


            Catch ex As Exception
                ' A failure rolls back the whole import, the delete included.
                myTrans.Rollback()
                MsgBox(ex.Message)
                Exit Sub
            Finally
                FileClose(1)
            End Try


        End If

    End Sub

#End Region

    ''' <summary>
    ''' Closes the workbook and Excel without importing; it needs a workbook already opened by
    ''' ButtonBejerman_Click.
    ''' </summary>
    Private Sub ButtonCierraBejerman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCierraBejerman.Click

        objXLWb.Close()
        objXLApp.Quit()
        releaseObject(objXLApp)
        releaseObject(objXLWb)

        PanelEstructuraBejerman.Visible = False
        PanelOpciones.Visible = True
    End Sub

    Private Sub ButtonCopiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCopiar.Click

        PanelCopiaPeriodo.Visible = True
        MaskedTextBoxPeriodoCopia.Focus()

    End Sub

    ''' <summary>
    ''' Copies one period's declaration rows into the shown period for the same company and type,
    ''' after deleting the rows the shown period held. The new rows keep every amount, including
    ''' Intereses and Otros.
    ''' </summary>
    Private Sub ButtonConfirmaCopia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConfirmaCopia.Click

        ' An IdEmpresa of 0 means no company is selected.
        If CDbl(IdEmpresa) = 0 Then Exit Sub
        ' Switching to ExcludePromptAndLiterals makes Text return only the typed characters, so an
        ' untouched mask gives "" and the copy stops.
        MaskedTextBoxPeriodoCopia.TextMaskFormat = MaskFormat.IncludePromptAndLiterals
        MaskedTextBoxPeriodoCopia.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
        If MaskedTextBoxPeriodoCopia.Text = "" Then Exit Sub

        ' The shown period is switched the same way, so its Text goes into the SQL without mask
        ' literals.
        MaskedTextBoxPeriodo.TextMaskFormat = MaskFormat.IncludePromptAndLiterals
        MaskedTextBoxPeriodo.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals

        myTrans = conn.BeginTransaction()
        cmd = New SqlCeCommand("DELETE FROM Declaras WHERE Empresa = " & IdEmpresa & " AND Periodo = " & MaskedTextBoxPeriodo.Text & " AND Tipo = '" & IIf(RadioButtonOriginal.Checked = True, "O", "R") & "'", conn)
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()
        cmd.Dispose()

        ' INSERT with SELECT reads the source period's rows and writes them with the shown period
        ' as Periodo, in the same transaction as the delete.
        cmd = New SqlCeCommand("INSERT INTO Declaras " _
                             & "( Periodo, Tipo, Empresa, Empleado, Remuneracion, Aporte, Cuota, Intereses, Otros ) " _
                             & "SELECT " & MaskedTextBoxPeriodo.Text & ", '" & IIf(RadioButtonOriginal.Checked = True, "O", "R") _
                             & "', Empresa, Empleado, Remuneracion, Aporte, Cuota, Intereses, Otros " _
                             & "FROM Declaras WHERE Empresa = " & IdEmpresa & " AND Periodo = " & MaskedTextBoxPeriodoCopia.Text & " AND Tipo = '" & IIf(RadioButtonOriginal.Checked = True, "O", "R") & "'", conn)
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()
        myTrans.Commit(CommitMode.Immediate)

        PanelCopiaPeriodo.Visible = False

        CargarGrillaDeclara()
    End Sub

    Private Sub ButtonCierraCopia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCierraCopia.Click
        PanelCopiaPeriodo.Visible = False
    End Sub
    ''' <summary>
    ''' Each file is downloaded again when it is missing or its size differs from the fixed length
    ''' given here. BajarArchivo's result is not checked, so a failed download leaves the file as it
    ''' was.
    ''' </summary>
    Private Sub VerificarDLL()
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Bytescout.BarCode.dll") = False Then
            BajarArchivo("Bytescout.BarCode.dll")
        Else
            If My.Computer.FileSystem.GetFileInfo(Application.StartupPath & "\Bytescout.BarCode.dll").Length <> 4184112 Then
                BajarArchivo("Bytescout.BarCode.dll")
            End If
        End If

        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\p12-cyravia.p12") = False Then
            BajarArchivo("p12-cyravia.p12")
        Else
            If My.Computer.FileSystem.GetFileInfo(Application.StartupPath & "\p12-cyravia.p12").Length <> 2445 Then
                BajarArchivo("p12-cyravia.p12")
            End If
        End If

        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Ayuda Pna.pdf") = False Then
            BajarArchivo("Ayuda Pna.pdf")
        Else
            If My.Computer.FileSystem.GetFileInfo(Application.StartupPath & "\Ayuda Pna.pdf").Length <> 2460448 Then
                BajarArchivo("Ayuda Pna.pdf")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Applies the same missing-or-wrong-size check as VerificarDLL to the image files.
    ''' </summary>
    Private Sub VerificarImg()
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\PagoMisCuentas.jpg") = False Then
            BajarArchivo("PagoMisCuentas.jpg")
        Else
            If My.Computer.FileSystem.GetFileInfo(Application.StartupPath & "\PagoMisCuentas.jpg").Length <> 54278 Then
                BajarArchivo("PagoMisCuentas.jpg")
            End If
        End If

        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\logo BERSA.png") = False Then
            BajarArchivo("logo BERSA.png")
        Else
            If My.Computer.FileSystem.GetFileInfo(Application.StartupPath & "\logo BERSA.png").Length <> 5645 Then
                BajarArchivo("logo BERSA.png")
            End If
        End If

        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\LinkPagos.jpg") = False Then
            BajarArchivo("LinkPagos.jpg")
        Else
            If My.Computer.FileSystem.GetFileInfo(Application.StartupPath & "\LinkPagos.jpg").Length <> 11416 Then
                BajarArchivo("LinkPagos.jpg")
            End If
        End If

        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Pagar.jpg") = False Then
            BajarArchivo("Pagar.jpg")
        Else
            If My.Computer.FileSystem.GetFileInfo(Application.StartupPath & "\Pagar.jpg").Length <> 16151 Then
                BajarArchivo("Pagar.jpg")
            End If
        End If


    End Sub

End Class

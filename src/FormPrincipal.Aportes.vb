' Imports, edits and due-date handling for the contribution declarations (Declaras rows) of the
' current company (IdEmpresa) and the period typed in MaskedTextBoxPeriodo, stored in a SQL Server
' Compact database. The import button reads a semicolon-separated text file and replaces the
' period's rows of the chosen type inside one transaction on the shared conn/myTrans/cmd fields.
' It then refreshes the grid through CargarGrillaDeclara. Key-press and lost-focus handlers keep
' the three amount boxes numeric with one decimal separator and two decimals. The due-date radio
' button either recalculates interest or clears it through SacaIntereses, gated by shared flags
' such as CargandoGrillaDeclara.
Imports System.Data.SqlServerCe
Imports System.Xml
Imports System.Globalization

Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports one file line by line, checking each line in a fixed order: field count, CUIL
    ''' length, CUIL numeric, then each amount present and numeric. The first line that fails shows
    ''' a message with its line number and undoes everything, so either the whole file is stored or
    ''' nothing changes.
    ''' </summary>
    Private Sub ButtonImportarAportes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportarAportes.Click
        Dim unalinea As String
        Dim arr As Object
        Dim IdEmpleado As Long
        Dim NumeroLinea As Integer

        unalinea = ""
        ' Both the displayed and the applied filter list .txt and .csv together, so either
        ' extension can be picked.
        OpenFileDialogEmpleados.Filter = "*.txt;*.csv|*.txt;*.csv"
        ' "*.*" acts as a sentinel: if the dialog is cancelled, FileName keeps this value and the
        ' check after ShowDialog skips the whole import.
        OpenFileDialogEmpleados.FileName = "*.*"
        OpenFileDialogEmpleados.Title = "Selección de archivo de texto de aportes"
        OpenFileDialogEmpleados.ShowDialog()
        ' Line numbers start at 1 for the messages and only advance after a line passes every
        ' check, so a reported number is the line that failed.
        NumeroLinea = 1

        If OpenFileDialogEmpleados.FileName <> "*.*" Then

            Try

                ' Lets the form repaint after the dialog closes, before the import's database work
                ' begins.
                Application.DoEvents()

                ' The transaction starts before the file is opened and the delete runs, so a file
                ' that can't be opened, a rejected line or an exception rolls back the delete as
                ' well. The period's earlier declarations then stay as they were, and nothing is
                ' half-imported.
                myTrans = conn.BeginTransaction
                ' Abre el archivo de aportes
                FileOpen(1, OpenFileDialogEmpleados.FileName, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)

                ' Borra si hubiera empleados de la empresa declarados
                cmd = New SqlCeCommand("DELETE FROM Declaras WHERE Empresa = @Empresa " & _
                                        "AND Periodo = @Periodo  " & _
                                        "AND Tipo = '" & IIf(RadioButtonOriginal.Checked, "O", "R") & "' ", conn)
                ' The company and period select which rows the delete below removes; the Tipo
                ' letter is 'O' when RadioButtonOriginal is checked, otherwise 'R'.
                cmd.Parameters.AddWithValue("@Empresa", IdEmpresa)
                cmd.Parameters.AddWithValue("@Periodo", MaskedTextBoxPeriodo.Text)
                cmd.Transaction = myTrans
                cmd.ExecuteNonQuery()


                ' File number 1 is the handle opened above; every exit path closes it.
                Do While Not EOF(1)
                    unalinea = LineInput(1)
                    ' A valid line has exactly five fields, for example
                    ' 20123456789;150000;1100;300;0. A trailing semicolon gives six fields and an
                    ' empty line gives one, and both are rejected by the UBound check.
                    arr = Split(unalinea, ";")

                    ' Verifica que tenga 5 campos
                    If UBound(arr) = 4 Then
                        ' Verifica que el CUIL tenga 11 de largo
                        If Len(arr(0)) = 11 Then
                            ' Verifica que el CUIL sea un numero IsNumber
                            If IsNumeric(arr(0)) Then

                                ' Verifica que la remuneración sea un numero y no sea nula
                                If Len(arr(1)) > 0 Then
                                    ' IsNumeric follows the current culture, so the amounts must
                                    ' be plain digit strings the culture can parse.
                                    If IsNumeric(arr(1)) Then

                                        ' Verifica que el aporte sea un numero y no sea nulo
                                        If Len(arr(2)) > 0 Then
                                            If IsNumeric(arr(2)) Then

                                                ' Verifica que la cuota sea un numero y no sea nula
                                                If Len(arr(3)) > 0 Then
                                                    If IsNumeric(arr(3)) Then

                                                        ' Verifica que el otro concepto sea un numero y no sea nulo
                                                        If Len(arr(4)) > 0 Then
                                                            If IsNumeric(arr(4)) Then

                                                                ' Busca al empleado
                                                                cmd = New SqlCeCommand("SELECT IdEmpleado FROM Empleados WHERE Empresa = @Empresa" _
                                                                   & " AND CUIL = @CUIL", conn)
                                                                ' Matches only employees of the current company; the
                                                                ' CUIL is looked up in the dashed form built on the
                                                                ' next line.
                                                                cmd.Parameters.AddWithValue("@Empresa", IdEmpresa)
                                                                ' Mid splits the 11 digits as 2-8-1, so
                                                                ' "20123456789" is searched as "20-12345678-9".
                                                                cmd.Parameters.AddWithValue("@CUIL", Mid(arr(0), 1, 2) & "-" & _
                                                                   Mid(arr(0), 3, 8) & "-" & Mid(arr(0), 11, 1))
                                                                ' If no employee matches, or the match has a null or
                                                                ' zero IdEmpleado, the line is skipped without a
                                                                ' message and the import carries on.
                                                                Dim r As SqlCeDataReader = cmd.ExecuteReader()
                                                                If r.Read Then
                                                                    ' A null IdEmpleado maps to 0, which the next check
                                                                    ' treats the same as not found.
                                                                    IdEmpleado = IIf(IsDBNull(r("IdEmpleado")) = True, 0, r("IdEmpleado"))
                                                                    If IdEmpleado <> 0 Then

                                                                        ' Inserta el empleado en declara
                                                                        cmd = New SqlCeCommand("INSERT INTO Declaras ( Periodo, Tipo, Empresa, Empleado, " & _
                                                                                                "Remuneracion, Aporte, Cuota, Otros, Intereses ) " & _
                                                                                                "VALUES ( @Periodo, '" & _
                                                                                                IIf(RadioButtonOriginal.Checked, "O", "R") & "', " & _
                                                                                                "@Empresa , " & IdEmpleado & ", " & _
                                                                                                ArreglaCommaWin(arr(1) / 100) & ", " & _
                                                                                                ArreglaCommaWin(arr(2) / 100) & ", " & _
                                                                                                ArreglaCommaWin(arr(3) / 100) & ", " & _
                                                                                                ArreglaCommaWin(arr(4) / 100) & ", 0 )", conn)
                                                                        ' The period and company parameters repeat those of
                                                                        ' the delete, so inserted rows fall in the set that
                                                                        ' was just cleared.
                                                                        cmd.Parameters.AddWithValue("@Periodo", MaskedTextBoxPeriodo.Text)
                                                                        cmd.Parameters.AddWithValue("@Empresa", IdEmpresa)

                                                                        ' Joining myTrans means a later rejected line or
                                                                        ' exception also undoes the inserts done for earlier
                                                                        ' lines.
                                                                        cmd.Transaction = myTrans
                                                                        cmd.ExecuteNonQuery()
                                                                    End If
                                                                End If
                                                                ' The reader is closed on every line, found or not,
                                                                ' before the next line creates a new command.
                                                                r.Close()
                                                            Else
                                                                ' Each rejection branch follows the same steps:
                                                                ' report the line number and field, close the file,
                                                                ' roll back the delete and inserts, and leave the
                                                                ' handler. The commit and grid reload are never
                                                                ' reached.
                                                                MsgBox("En la linea " & NumeroLinea & " el campo otros conceptos debe ser numerico")
                                                                FileClose(1)
                                                                myTrans.Rollback()
                                                                Exit Sub
                                                            End If
                                                        Else
                                                            MsgBox("En la linea " & NumeroLinea & " el campo otros conceptos no debe ser nulo")
                                                            FileClose(1)
                                                            myTrans.Rollback()
                                                            Exit Sub
                                                        End If
                                                    Else
                                                        MsgBox("En la linea " & NumeroLinea & " el campo cuota debe ser numerico")
                                                        FileClose(1)
                                                        myTrans.Rollback()
                                                        Exit Sub
                                                    End If
                                                Else
                                                    MsgBox("En la linea " & NumeroLinea & " el campo cuota no debe ser nulo")
                                                    FileClose(1)
                                                    myTrans.Rollback()
                                                    Exit Sub
                                                End If
                                            Else
                                                MsgBox("En la linea " & NumeroLinea & " el campo aporte debe ser numerico")
                                                FileClose(1)
                                                myTrans.Rollback()
                                                Exit Sub
                                            End If
                                        Else
                                            MsgBox("En la linea " & NumeroLinea & " el campo aporte no debe ser nulo")
                                            FileClose(1)
                                            myTrans.Rollback()
                                            Exit Sub
                                        End If
                                    Else
                                        MsgBox("En la linea " & NumeroLinea & " el campo remuneración debe ser numerico")
                                        FileClose(1)
                                        myTrans.Rollback()
                                        Exit Sub
                                    End If
                                Else
                                    MsgBox("En la linea " & NumeroLinea & " el campo remuneración no debe ser nulo")
                                    FileClose(1)
                                    myTrans.Rollback()
                                    Exit Sub
                                End If
                            Else
                                MsgBox("En la linea " & NumeroLinea & " el campo CUIL debe ser numerico, sin guiones ni espacios")
                                FileClose(1)
                                myTrans.Rollback()
                                Exit Sub
                            End If
                        Else
                            MsgBox("En la linea " & NumeroLinea & " el campo CUIL debe ser numerico, sin guiones ni espacios y tener 11 de largo")
                            FileClose(1)
                            myTrans.Rollback()
                            Exit Sub
                        End If
                    Else
                        ' Reached when splitting on ";" does not give exactly five fields, which
                        ' also covers a file that uses another separator.
                        MsgBox("En la linea " & NumeroLinea & " verifique que los separadores de campos se punto y coma, o que esten los cinco campos necesarios")
                        FileClose(1)
                        myTrans.Rollback()
                        Exit Sub
                    End If
                    NumeroLinea = NumeroLinea + 1
                Loop

                ' Commits only after every line has passed; CommitMode.Immediate has SQL Server
                ' Compact write the changes to disk at commit time.
                myTrans.Commit(CommitMode.Immediate)
                ' The grid is reloaded after the commit so it shows the rows just imported.
                CargarGrillaDeclara()
                MsgBox("La importación termino !!")

            Catch ex As Exception
                ' Any exception, from opening the file, a query or converting an amount, ends here
                ' and the whole import is rolled back.
                MsgBox("Hubo un error : " & ex.Message)
                FileClose(1)
                myTrans.Rollback()
            Finally
                ' Finally also runs after the Exit Sub in the rejection branches, so file 1 is
                ' closed on every exit path.
                FileClose(1)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Closes this form.
    ''' </summary>
    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Whichever of "." or "," is typed becomes the culture's currency decimal separator, and a
    ''' second separator is rejected. For example, under a "," culture, typing "." enters ","; if
    ''' the box already holds a ",", the key is dropped.
    ''' </summary>
    Private Sub TextBoxAporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxAporte.KeyPress
        ' Holds the code of the key as typed, taken before the separator swap below, and is passed
        ' to SoloNumerosMoneda unchanged.
        Dim xKeyAscii As Short = Asc(e.KeyChar)

        If NumberFormatInfo.CurrentInfo.CurrencyDecimalSeparator = "." Then
            If e.KeyChar = "," Then e.KeyChar = "."
            If e.KeyChar = "." Then
                ' Only the box's current text is checked, so a separator inside selected text
                ' being typed over still counts as present.
                If TextBoxAporte.Text.IndexOf(".") > -1 Then
                    e.Handled = True
                End If
            End If
        Else
            If e.KeyChar = "." Then e.KeyChar = ","
            If e.KeyChar = "," Then
                If TextBoxAporte.Text.IndexOf(",") > -1 Then
                    e.Handled = True
                End If
            End If
        End If

        xKeyAscii = SoloNumerosMoneda(xKeyAscii)

        ' A zero from SoloNumerosMoneda marks the key as handled, so it never reaches the box.
        If xKeyAscii = 0 Then e.Handled = True
        ' Enter moves on to the cuota box, or skips to otros conceptos when cuota is disabled.
        If e.KeyChar = ChrW(Keys.Enter) Then
            If TextBoxCuota.Enabled Then
                TextBoxCuota.Focus()
            Else
                TextBoxOtrosConceptos.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reformats a numeric entry to two decimals and warns, keeping focus, if the formatted text
    ''' exceeds 9 characters. Any group separators FormatNumber adds count toward that limit. Text
    ''' that is not numeric is left alone.
    ''' </summary>
    Private Sub TextBoxAporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxAporte.LostFocus
        If IsNumeric(TextBoxAporte.Text) Then
            TextBoxAporte.Text = FormatNumber(TextBoxAporte.Text, 2)
            If Len(TextBoxAporte.Text) > 9 Then
                ' msg, style and title are shared form fields reused by every validation message.
                msg = "Verifique el importe ingresado"
                style = MsgBoxStyle.OkOnly
                title = "Aviso de validación"
                MsgBox(msg, style, title)
                TextBoxAporte.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same separator and key filtering as the aporte box; Enter moves to otros conceptos.
    ''' </summary>
    Private Sub TextBoxCuota_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxCuota.KeyPress
        Dim xKeyAscii As Short = Asc(e.KeyChar)

        If NumberFormatInfo.CurrentInfo.CurrencyDecimalSeparator = "." Then
            If e.KeyChar = "," Then e.KeyChar = "."
            If e.KeyChar = "." Then
                If TextBoxCuota.Text.IndexOf(".") > -1 Then
                    e.Handled = True
                End If
            End If
        Else
            If e.KeyChar = "." Then e.KeyChar = ","
            If e.KeyChar = "," Then
                If TextBoxCuota.Text.IndexOf(",") > -1 Then
                    e.Handled = True
                End If
            End If
        End If

        xKeyAscii = SoloNumerosMoneda(xKeyAscii)
        If xKeyAscii = 0 Then e.Handled = True
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBoxOtrosConceptos.Focus()
        End If
    End Sub

    ''' <summary>
    ''' After the length check, a cuota above 0 but below MinimoControl is raised to MinimoControl,
    ''' unless CheckBoxExcepcion is checked. With MinimoControl at 500, entering 300 gives a message
    ''' and the text "500.00"; entering 0 is accepted.
    ''' </summary>
    Private Sub TextBoxCuota_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxCuota.LostFocus
        If IsNumeric(TextBoxCuota.Text) Then
            TextBoxCuota.Text = FormatNumber(TextBoxCuota.Text, 2)
            If Len(TextBoxCuota.Text) > 9 Then
                msg = "Verifique el importe ingresado"
                style = MsgBoxStyle.OkOnly
                title = "Aviso de validación"
                MsgBox(msg, style, title)
                TextBoxCuota.Focus()
            Else
                If CheckBoxExcepcion.CheckState = CheckState.Unchecked Then
                    ' CDec parses the text FormatNumber just produced, under the same current
                    ' culture.
                    If CDec(TextBoxCuota.Text) < MinimoControl And CDec(TextBoxCuota.Text) > 0 Then
                        msg = "Para trabajador de jornada reducidad el valor minimo de cuota es $ " & Format(MinimoControl, "####0.00")
                        style = MsgBoxStyle.OkOnly
                        title = "Aviso de validación"
                        MsgBox(msg, style, title)
                        ' Format with "####0.00" writes the minimum without group separators,
                        ' unlike the FormatNumber result above.
                        TextBoxCuota.Text = Format(MinimoControl, "####0.00")
                        TextBoxCuota.Focus()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same separator and key filtering as the other amount boxes; Enter moves focus to the save
    ''' button.
    ''' </summary>
    Private Sub TextBoxOtrosConceptos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxOtrosConceptos.KeyPress
        Dim xKeyAscii As Short = Asc(e.KeyChar)

        If NumberFormatInfo.CurrentInfo.CurrencyDecimalSeparator = "." Then
            If e.KeyChar = "," Then e.KeyChar = "."
            If e.KeyChar = "." Then
                If TextBoxOtrosConceptos.Text.IndexOf(".") > -1 Then
                    e.Handled = True
                End If
            End If
        Else
            If e.KeyChar = "." Then e.KeyChar = ","
            If e.KeyChar = "," Then
                If TextBoxOtrosConceptos.Text.IndexOf(",") > -1 Then
                    e.Handled = True
                End If
            End If
        End If

        xKeyAscii = SoloNumerosMoneda(xKeyAscii)
        If xKeyAscii = 0 Then e.Handled = True
        If e.KeyChar = ChrW(Keys.Enter) Then
            ButtonGrabaAportes.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same two-decimal reformat and 9-character check as the aporte box, with no minimum rule.
    ''' </summary>
    Private Sub TextBoxOtrosConceptos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxOtrosConceptos.LostFocus
        If IsNumeric(TextBoxOtrosConceptos.Text) Then
            TextBoxOtrosConceptos.Text = FormatNumber(TextBoxOtrosConceptos.Text, 2)
            If Len(TextBoxOtrosConceptos.Text) > 9 Then
                msg = "Verifique el importe ingresado"
                style = MsgBoxStyle.OkOnly
                title = "Aviso de validación"
                MsgBox(msg, style, title)
                TextBoxOtrosConceptos.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the proxy and credential settings from an XML file. Its relative name resolves against
    ''' the current working directory.
    ''' </summary>
    Private Sub LeerConexion()
        Try
            Dim doc As XmlDocument = New XmlDocument()
            doc.Load("ConectaELROTOR-Pna.xml")

            Dim nl As XmlNodeList = doc.SelectNodes("/ConectionData/name")

            Dim root As XmlNode = doc.DocumentElement

            ' Walks two levels below the document element and matches elements by name, so a later
            ' match of the same name overwrites an earlier one.
            For Each objlinea As Object In root.ChildNodes
                For Each nodo As XmlNode In objlinea.ChildNodes

                    Select Case nodo.Name
                        Case "proxy"
                            Xml_proxy = nodo.InnerText
                        Case "Credentials_usr"
                            Xml_Credentials_usr = nodo.InnerText
                        Case "Credentials_pass"
                            Xml_Credentials_pass = nodo.InnerText
                    End Select
                Next
            Next


        Catch ex As Exception
            ' On any load or parse error, the error text goes to the console and the three fields
            ' keep their earlier values.
            Console.Write(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' In a single transaction, zeroes Intereses on the period's Declaras rows for this company and
    ''' type. It also sets SegundoVencimiento on the matching Envios rows to the fixed value in the
    ''' statement. It then commits and reloads the grid.
    ''' </summary>
    Private Sub SacaIntereses()
        myTrans = conn.BeginTransaction
        cmd = New SqlCeCommand("UPDATE Declaras SET Intereses = 0 " & _
                               "WHERE Periodo = @Periodo " & _
                               "AND Tipo = '" & IIf(RadioButtonOriginal.Checked, "O", "R") & "' " & _
                               "AND Empresa = @Empresa", conn)
        cmd.Parameters.AddWithValue("@Periodo", MaskedTextBoxPeriodo.Text)
        cmd.Parameters.AddWithValue("@Empresa", IdEmpresa)
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()

        ' Uses the same company, period and 'O'/'R' filter as the update above, so both tables
        ' change for the same declaration set.
        cmd = New SqlCeCommand("UPDATE Envios SET SegundoVencimiento = '20000101' " & _
                               "WHERE Empresa = @Empresa " & _
                               "AND Periodo = @Periodo " & _
                               "AND Tipo = '" & IIf(RadioButtonOriginal.Checked, "O", "R") & "'", conn)
        cmd.Parameters.AddWithValue("@Empresa", IdEmpresa)
        cmd.Parameters.AddWithValue("@Periodo", MaskedTextBoxPeriodo.Text)
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()

        ' Both updates are committed together and flushed to disk at commit.
        myTrans.Commit(CommitMode.Immediate)
        CargarGrillaDeclara()
    End Sub

    ''' <summary>
    ''' Handles the choice between the two due dates. When the second one is checked, interest is
    ''' recalculated; otherwise SacaIntereses clears it.
    ''' </summary>
    Private Sub RadioButtonSegundoVencimiento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSegundoVencimiento.Click
        If RadioButtonSegundoVencimiento.Checked = True Then

            ' With NumTotalAporte at 0, the choice reverts to the first due date and nothing else
            ' changes.
            If NumTotalAporte = 0 Then
                RadioButtonPrimerVencimiento.Checked = True
                Exit Sub
            End If

            SelecSegundoVencimiento = True
            LabelFechaVencimiento.Enabled = False
            DateTimePickerSegundoVencimiento.Enabled = True

            If RadioButtonSegundoVencimiento.Checked = True Then
                ' DateValue parses the label text with the current culture. Interest is only
                ' recalculated when the picker date is strictly later than the label date.
                If DateTimePickerSegundoVencimiento.Value.Date >= DateValue(LabelFechaVencimiento.Text) Then
                    If RadioButtonOriginal.Checked = True Then

                        ' Calcula el interés
                        If CargandoGrillaDeclara = False Then
                            ' CambiaSegundoVenc is True only for the duration of the
                            ' CalcularIntereses call and is reset right after it.
                            CambiaSegundoVenc = True
                            If DateTimePickerSegundoVencimiento.Value.Date > DateValue(LabelFechaVencimiento.Text) Then
                                CalcularIntereses()      ' Saca o pone los intereses en el grid
                            End If
                            CambiaSegundoVenc = False
                        End If

                    Else

                        ' Calcula el interés
                        If CargandoGrillaDeclara = False Then
                            CambiaSegundoVenc = True

                            If DateTimePickerSegundoVencimiento.Value.Date > DateValue(LabelFechaVencimiento.Text) Then
                                CalcularIntereses()      ' Saca o pone los intereses en el grid
                            End If
                            CambiaSegundoVenc = False
                        End If

                    End If
                    ' Setting a DateTimePicker Value above its MaxDate throws, so the picker is
                    ' only reset to the label date when that date is within range.
                    If DateValue(LabelFechaVencimiento.Text) <= DateTimePickerSegundoVencimiento.MaxDate Then
                        DateTimePickerSegundoVencimiento.Value = DateValue(LabelFechaVencimiento.Text)
                    End If
                End If
            End If
            SelecSegundoVencimiento = True
        Else
            SelecPrimerVencimiento = True
            LabelFechaVencimiento.Enabled = True
            DateTimePickerSegundoVencimiento.Enabled = False

            ' Interest is cleared only when none of IniciaPrograma, CargandoGrillaDeclara or
            ' IniciaGroupGenerar is True.
            If IniciaPrograma = False Then
                If CargandoGrillaDeclara = False Then
                    If IniciaGroupGenerar = False Then
                        SacaIntereses()
                    End If
                End If
            End If

            ' SelecPrimerVencimiento is True only while this branch runs and is reset once it
            ' finishes.
            SelecPrimerVencimiento = False

        End If
    End Sub

End Class

' Stand-in for Microsoft Excel's object model (Microsoft.Office.Interop.Excel): there is no COM
' here. It holds only the members that JalroRix calls, and reads .xls and .xlsx workbooks through
' ExcelDataReader: Open reads every sheet's cells, so Close and Quit have nothing left to release.
Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Open(ByVal Filename As String) As Workbook
            Dim Libro As New Workbook
            Using Archivo As System.IO.Stream = System.IO.File.OpenRead(Filename),
                  Lector As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateReader(Archivo)
                Do
                    Dim Hoja As New Worksheet With {.Name = Lector.Name}
                    Do While Lector.Read()
                        Dim Fila(Lector.FieldCount - 1) As Object
                        For i = 0 To Lector.FieldCount - 1
                            Fila(i) = Lector.GetValue(i)
                        Next
                        Hoja.Filas.Add(Fila)
                    Loop
                    Libro.Worksheets.Add(Hoja)
                Loop While Lector.NextResult()
            End Using
            Return Libro
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Worksheets As New Sheets

        Public Sub Close()
        End Sub
    End Class

    Public Class Sheets
        Inherits System.Collections.ObjectModel.Collection(Of Worksheet)

        ''' <summary>
        ''' A sheet by its name, or by its position counted from 1.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then Return Me.First(Function(Hoja) Hoja.Name = CStr(Index))
                Return MyBase.Item(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Public Property Name As String
        Friend ReadOnly Filas As New System.Collections.Generic.List(Of Object())

        ''' <summary>
        ''' The cells from A1 to the last row and column that hold values.
        ''' </summary>
        Public ReadOnly Property UsedRange As Range
            Get
                Return New Range With {.Rows = New Range With {.Count = Filas.Count},
                                       .Columns = New Range With {.Count = If(Filas.Count = 0, 0, Filas.Max(Function(Fila) Fila.Length))}}
            End Get
        End Property

        Public ReadOnly Property Cells(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
            Get
                Dim Valor As Object = Nothing
                If RowIndex <= Filas.Count AndAlso ColumnIndex <= Filas(RowIndex - 1).Length Then Valor = Filas(RowIndex - 1)(ColumnIndex - 1)
                Return New Range With {.Value = Valor}
            End Get
        End Property
    End Class

    Public Class Range
        Public Property Rows As Range
        Public Property Columns As Range
        Public Property Count As Integer
        Public Property Value As Object
    End Class

End Namespace

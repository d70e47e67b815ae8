' Stand-in for Microsoft Excel's object model (Microsoft.Office.Interop.Excel): there is no COM here.
Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Open(ByVal Filename As String) As Workbook
            Return Nothing
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Worksheets As Sheets

        Public Sub Close()
        End Sub
    End Class

    Public Class Sheets
        Inherits System.Collections.ObjectModel.Collection(Of Worksheet)
    End Class

    Public Class Worksheet
        Public Property Name As String
        Public ReadOnly Property UsedRange As Range

        Public ReadOnly Property Cells(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
            Get
                Return Nothing
            End Get
        End Property
    End Class

    Public Class Range
        Public ReadOnly Property Rows As Range
        Public ReadOnly Property Columns As Range
        Public ReadOnly Property Count As Integer
        Public ReadOnly Property Value As Object
    End Class

End Namespace

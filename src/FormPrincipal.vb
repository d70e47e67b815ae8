' Holds the main window's form-wide state as fields of one partial class, so every handler of the
' form reads and writes the same values instead of passing them around. The fields cover SQL
' Server Compact data objects, the ids of the current employer, employee and declaration, running
' totals, four due dates, Excel interop handles and message counters. As instance fields, they
' keep their values for as long as the form lives.
Imports JalroRix.FuncionesGlobales
Imports JalroRix.FuncionesLocales
Imports JalroRix.RalriRo
Imports JalroRix.ServicioAporteDifDeclara
Imports System.Data.SqlServerCe
Imports System.Drawing.Drawing2D
Imports Infragistics.Win.UltraWinEditors
Imports System.Net.Mail
Imports System.Threading
Imports System.Deployment.Application
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Data.SqlClient
Imports Bytescout.BarCode
Imports Bytescout.BarCode.Support
Imports BarcodeConsts = Bytescout.BarCode.Support.Barcode.Consts
Imports System.Diagnostics
Imports JalroRix.ServicioEstadoCuenta
Imports Excel = Microsoft.Office.Interop.Excel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because these are fields, every method of the form shares the same command, reader, result
    ''' set and transaction. A SqlCeTransaction only covers commands whose Transaction property is
    ''' set to it.
    ''' </summary>
    Dim cmd As SqlCeCommand

    Dim rdr As SqlCeDataReader
    Dim rs As SqlCeResultSet
    Dim myTrans As SqlCeTransaction

    Dim IdEmpresa As String
    ''' <summary>
    ''' This is a Double, unlike the Long ids declared beside it.
    ''' </summary>
    Dim Tanda As Double
    Dim IniciaPrograma As Boolean
    Dim IniciaGroupEmpresa As Boolean
    Dim IniciaGroupEmpleado As Boolean
    Dim IniciaGroupGenerar As Boolean
    Dim IdEmpleado As Long
    Dim IniciaGroupConta As Boolean
    Dim IdDeclara As Long
    Dim TasaInteres As Double
    Dim CantidadAfiliados As Integer
    Dim InfoEnvio As String
    Dim UltimoEnvio As Integer
    Dim TextDomicilio As String
    Dim TextLocalidad As String
    Dim NumTotalAporte As Double
    Dim NumTotalCuotas As Double
    Dim NumTotalOtros As Double
    Dim NumTotalIntereses As Double
    Dim NumTotalDeposito As Double
    Dim CargandoGrillaDeclara As Boolean
    Dim CargandoVencimientos As Boolean
    Dim TotalRemuneracionAfiliados As Double
    Dim TotalRemuneracionEmpleados As Double
    ''' <summary>
    ''' These dates are Date values, which default to midnight, 1 January of year 1, until they are
    ''' assigned.
    ''' </summary>
    Dim Vencimiento1 As Date
    Dim Vencimiento2 As Date
    Dim Vencimiento3 As Date
    Dim Vencimiento4 As Date
    Dim UltimoPeriodo As Integer
    Dim CambiaSegundoVenc As Boolean
    Dim SelecSegundoVencimiento As Boolean
    Dim SelecPrimerVencimiento As Boolean
    Dim VencimientoOriginal As Date

    'Para Funciones de Excel
    Dim objXLApp As Excel.Application
    ''' <summary>
    ''' These Excel interop objects are COM references kept as fields, so one application, workbook,
    ''' sheet and range can be reached across separate calls.
    ''' </summary>
    Private objXLWb As Excel.Workbook
    Private objXLWs As Excel.Worksheet
    Private objRange As Excel.Range
    Dim SheetBejerman As String
    Dim ColumnasBejerman As Integer
    Dim FilasBejerman As Integer
    Dim ColumnaEditada As Integer
    Public CalculaPorcentaje As Boolean
    Dim UltimoMensaje As Integer
    Dim MostrarMensaje As String
    Dim NuevoMensaje As Integer
    Public TextoNuevoMensaje As String
    Public FechaNuevoMensaje As String
    Dim PuntoMensaje As Integer
    Dim AntPuntoMensaje As Integer

    'Muestra la versión de la aplicación instalada
    Dim myFileVersionInfo As System.Diagnostics.FileVersionInfo

    'Para Verificar CUIT en el SIPER AFIP
    Dim CUITVerificado As Boolean
    Dim PersonaAFIP As ServiciosPadron5.personaReturn

    Dim DatosConta As Boolean
    Dim LabVencimiento As Boolean
    Dim AnteriorFechaSegundoVenc As Date

    Dim MensajeErrorEstudioContable As String

    Dim FechaPeriodo As Date
    Dim FechaPeriodoFB As Date

    Dim MinimoControl As Decimal

    ''' <summary>
    ''' Boolean fields start as False, so this stays False until the form's code sets it.
    ''' </summary>
    Dim FormActivado As Boolean

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

End Class

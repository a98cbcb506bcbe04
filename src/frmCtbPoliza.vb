' Declares the controls and shared state of a Windows Forms window whose class is split across
' partial files. It holds the text boxes, two radio buttons and grid columns, plus the form-level
' fields its methods share, including a SQL transaction and Excel interop handles. The constructor
' builds the controls, and Dispose frees the components container.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCtbPoliza
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtBanco As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtCtaBanco As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtMovOrigen As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtTablaOrigen As System.Windows.Forms.TextBox
    Friend WithEvents rdoImportar As System.Windows.Forms.RadioButton
    Friend WithEvents rdoManual As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Unlike the other grid columns this is a button column. WithEvents lets Handles clauses
    ''' elsewhere in the class attach to its events.
    ''' </summary>
    Friend WithEvents COLRENGLON As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDebe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColHaber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColConcepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColReferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSublibro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNomSublibro As DataGridViewTextBoxColumn

    ''' <summary>
    ''' These fields live as long as the form, so values set by one method stay visible to every
    ''' other method of the class.
    ''' </summary>
    Dim SqlValores As String
    Dim Poliza As String   'Recibe el Tipo de Poliza p/Nuevo, Modificacion, Consulta y Eliminar
    Dim RecAfe As Long
    Dim Id_Empresa As String
    Dim Validar_Serie As String
    Dim Id_Sucursal As String
    Dim Fecha As Date
    Dim Serie As String
    Dim Numero As Long
    Dim MaxRenglon As Long
    Dim Renglon As Integer
    Dim Cuenta As String
    Dim Cifra As Decimal
    Dim Activar As Boolean
    Dim PolizaAnt As String
    Dim Estatus As String
    Dim FechaSerieIni As Date
    Dim FechaSerieFin As Date
    Dim SerieAutomatica As Boolean
    Dim FolioAutomatico As String
    Dim DebeAnt As Decimal
    Dim HaberAnt As Decimal

    ''' <summary>
    ''' Kept at form level so a transaction begun in one method can be committed or rolled back in
    ''' another.
    ''' </summary>
    Dim Transa As SqlTransaction
    Dim iRegMovotsinvent As Integer = 0
    Dim importarpoliza As Boolean = False
    Dim concepto As String

    Dim XlApp As Excel.Application
    Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
    ''' <summary>
    ''' Typed Object, so calls on it bind late, which Option Strict Off allows.
    ''' </summary>
    Dim xlWorkSheet As Object

    ''' <summary>
    ''' InitializeComponent must run first, since the WithEvents control fields stay Nothing until
    ''' it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even when disposing the components throws.
        Try
            ' When disposing is False the call comes from finalization, and the managed components
            ' are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

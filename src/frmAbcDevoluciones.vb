Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAbcDevoluciones
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched. The container can also be Nothing if no component on the form
            ' needed it, which is why it is checked first.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must run last, so the base class disposes the form's handle and child controls
            ' only after the container has been released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdReporteSilvia As System.Windows.Forms.Button
    Friend WithEvents ColEstatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColUsuario As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level is Private. The initializer runs before the constructor body, so each
    ''' form instance gets its own empty table, and it already exists when InitializeComponent runs.
    ''' </summary>
    Dim DtCuentas As New dsContabilidad.rptReporteIVADataTable
    ''' <summary>
    ''' This stays Nothing until a row is assigned, so any code that reads it must handle the case
    ''' where no row has been taken yet.
    ''' </summary>
    Dim RowTemp As DataRow

    ''' <summary>
    ''' The screen's modes, the values AccionDevoluciones takes when each action button is pressed.
    ''' </summary>
    Private Enum Accion
        Insertar = 1
        Modificar = 2
        Consultar = 3
        Eliminar = 4
        Cancelar = 5
        Desbloquear = 6
        Bloquear = 7
    End Enum

    ''' <summary>
    ''' Code added to this constructor that uses the controls must go after InitializeComponent,
    ''' since the designer fields are assigned there and are Nothing before.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
